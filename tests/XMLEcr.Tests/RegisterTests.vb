Imports XMLEcr

''' <summary>The jobs that talk to the register, against the register stand-in.</summary>
Public Class RegisterTests
    ''' <summary>
    ''' The UDP port RegisterStandIn listens on; the connection attempt to 9303 uses a port it does
    ''' not answer.
    ''' </summary>
    Const UdpPort As String = "9302"
    ''' <summary>
    ''' Serves the cloud login and device-list URLs that the test points the settings at.
    ''' </summary>
    Const CloudPort As String = "9181"

    ''' <summary>The main window with the device chosen (none for ""), as a user has it after choosing it.</summary>
    Friend Shared Function StartWithDevice(Optional device As String = "DNF") As frmMain
        FreshProgramFolder()
        XMLEcr.My.MySettings.Default.LoadXml = device
        ' Saved, as frmSelectDevice saves it, by a program that has run before (no settings upgrade).
        XMLEcr.My.MySettings.Default.UPGRADE_SETTINGS = False
        XMLEcr.My.MySettings.Default.Save()
        Return StartMain()
    End Function

    ''' <summary>The connection dialog filled in and its Connect clicked; the texts of the boxes it showed.</summary>
    Friend Shared Function Connect(via As frmMain.ConnectVia, Optional ip As String = "127.0.0.1", Optional port As String = "") As String
        ' For the cloud, the user is fixed to "dealer" and the password is the ip argument, so
        ' "wrong" fails the login and "dealer" passes. The OK for the login message is queued
        ' before the login click, and the one for the connect message before Connect.
        Dim f As New frmConnection
        f.Show()
        ' The radio group's index equals the ConnectVia value.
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
        ' Every message shown is joined with "|", so callers can assert with Contains on either
        ' the success text or the not-found text.
        Return String.Join("|", Shown)
    End Function

    <Fact>
    Public Sub EachWayConnectsAndAWrongAddressIsNotFound()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30", "--udp-port", UdpPort, "--cloud-port", CloudPort)
                           Dim main = StartWithDevice()
                           ' The cloud URLs must point at the local port before any cloud connect
                           ' is tried.
                           XMLEcr.My.MySettings.Default.CloudLoginUrl = $"http://127.0.0.1:{CloudPort}/Account/SyncLogin"
                           XMLEcr.My.MySettings.Default.CloudDevicesUrl = $"http://127.0.0.1:{CloudPort}/api/ecr/SyncGetDevices"
                           Try
                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetTCP))
                               Assert.True(MACHINE_CONNECTED)
                               Assert.Equal(frmMain.ConnectVia.EthernetTCP, frmMain.CV)
                               Assert.False(frmMain.IsOldDevice)
                               ' Choosing a device drops the connection: the next request opens the connection dialog.
                               WithDialog(Of frmSelectDevice)(Sub() ClickSelectDevice(main), Sub(f) f.rdSelect.SelectedIndex = 0)
                               Assert.False(MACHINE_CONNECTED)
                               Dim reply As String() = Nothing
                               ' While disconnected, Ask opens frmConnection; ConnectTcp connects
                               ' inside it, the request then goes through, and reply is not
                               ' Nothing.
                               Answer()
                               WithDialog(Of frmConnection)(Sub() reply = Ask("v/", ""), AddressOf ConnectTcp)
                               Assert.NotNull(reply)

                               Answer()
                               ' Checking the port while connected shows a single message that
                               ' starts with the communication settings text.
                               main.btnCheckComPort.PerformClick()
                               Assert.StartsWith("Ρυθμίσεις επικοινωνίας", Shown.Single())

                               Assert.Contains("δεν βρέθηκε", Connect(frmMain.ConnectVia.EthernetTCP, "127.0.0.3"))
                               Assert.False(MACHINE_CONNECTED)
                               Assert.Equal("", IP_ADDRESS)

                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetUDP, "127.0.0.2", UdpPort))
                               Assert.Equal(frmMain.ConnectVia.EthernetUDP, frmMain.CV)
                               ' The same address on a port RegisterStandIn does not serve is not
                               ' found.
                               Assert.Contains("δεν βρέθηκε", Connect(frmMain.ConnectVia.EthernetUDP, "127.0.0.2", "9303"))

                               Assert.Contains("δεν βρέθηκε", Connect(frmMain.ConnectVia.EthernetTCPCloud, "wrong"))
                               Assert.Contains("συνδέθηκε", Connect(frmMain.ConnectVia.EthernetTCPCloud, "dealer"))
                               Assert.Equal(frmMain.ConnectVia.EthernetTCPCloud, frmMain.CV)
                               ' The session id is the one RegisterStandIn's login returns for
                               ' "dealer".
                               Assert.Equal("dealer-session-1", main.DEALER_SESSION_ID)
                           Finally
                               ' Closing in Finally keeps a failed assert from leaving the main
                               ' window open for later tests.
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub AnOldRegisterIsKnownByItsProtocolField()
        OnUiThread(Sub()
                       ' With --old, RegisterStandIn answers the identity request with the old
                       ' protocol field, and Connect sets IsOldDevice from it.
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

    ''' <summary>
    ''' Opens a modal dialog of type T through open and runs the script on it while it is shown, then
    ''' closes it. Dialogs of other types go to the Drive that was set before (nested scripts).
    ''' </summary>
    Friend Shared Sub WithDialog(Of T As Form)(open As Action, script As Action(Of T))
        Dim failure As Exception = Nothing
        Dim ran = False
        Dim outer = Drive
        Drive = Function(f)
                    ' True means the form is handled; with no outer hook, forms of other types are
                    ' left alone.
                    If Not TypeOf f Is T Then Return outer IsNot Nothing AndAlso outer(f)
                    ' Seen again after an Answer call: it is already being driven.
                    If ran Then Return True
                    ran = True
                    f.BeginInvoke(Sub()
                                      Try
                                          script(CType(f, T))
                                      Catch ex As Exception
                                          failure = ex
                                      Finally
                                          f.Close()
                                      End Try
                                  End Sub)
                    Return True
                End Function
        Try
            open()
        Finally
            Drive = outer
        End Try
        ' Wrapping with failure.ToString() keeps the script's own stack trace in the message.
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
        ' Fails the test if open() never showed a form of type T.
        Assert.True(ran, GetType(T).Name & " did not open")
    End Sub

    ''' <summary>The connection dialog that the program opened, connected to the stand-in over TCP.</summary>
    Private Shared Sub ConnectTcp(c As frmConnection)
        ' The port box is left as the dialog filled it, and the OK is queued for the connect
        ' message box.
        c.rdVia.SelectedIndex = CInt(frmMain.ConnectVia.EthernetTCP)
        c.txtIP.Text = "127.0.0.1"
        Answer(DialogResult.OK)
        c.btnConnect.PerformClick()
    End Sub

    ''' <summary>The next file dialog gets this path typed in and its Open or Save button pressed.</summary>
    Friend Shared Sub ChooseFile(path As String)
        ' Waits for the form whose type name is "DialogForm" and types the path into each editable
        ' combo box. Drive is restored before the accept click, so only one file dialog is driven
        ' and forms opened by the click go to the outer hook.
        Dim outer = Drive
        Drive = Function(f)
                    If f.GetType().Name <> "DialogForm" Then Return outer IsNot Nothing AndAlso outer(f)
                    For Each c In f.Controls.OfType(Of ComboBox).Where(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
                        c.Text = path
                    Next
                    Drive = outer
                    f.AcceptButton.PerformClick()
                    Return True
                End Function
    End Sub

    ''' <summary>The menu's device link in the main window's navigation bar.</summary>
    Private Shared Sub ClickSelectDevice(main As frmMain)
        ' Finds, across all groups, the navbar link whose item is btnXmlLoad and raises its click
        ' as a user would; First throws if there is none.
        main.NAVBAR.OnLinkClicked(main.NAVBAR.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)).First(Function(l) l.Item Is main.btnXmlLoad))
    End Sub

    <Fact>
    Public Sub SelectDeviceOpensTheConnectionDialogUntilConnected()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           ' No device is saved, so barXML shows the generic caption until a
                           ' device is taken.
                           Dim main = StartWithDevice("")
                           Try
                               ' Not connected, "work offline" unchecked: OK opens the connection dialog; connected there, OK takes the device.
                               ethTCPDisconnect()
                               Answer()
                               WithDialog(Of frmSelectDevice)(Sub() ClickSelectDevice(main),
                                   Sub(f)
                                       f.rdSelect.SelectedIndex = 0
                                       ' frmSelectDevice's OK while disconnected opens
                                       ' frmConnection, which this nested WithDialog drives; once
                                       ' connected, the second OK takes the device.
                                       WithDialog(Of frmConnection)(Sub() f.btnOk.PerformClick(),
                                           Sub(c)
                                               Assert.Equal("Συσκευή", main.barXML.Caption)
                                               ConnectTcp(c)
                                           End Sub)
                                       Assert.True(MACHINE_CONNECTED)
                                       f.btnOk.PerformClick()
                                   End Sub)
                               Assert.Equal("NOVA II (DNF)", main.barXML.Caption)
                               ' Reload rereads the saved settings, which proves the choice was
                               ' saved and not only held in memory.
                               XMLEcr.My.MySettings.Default.Reload()
                               Assert.Equal("DNF", XMLEcr.My.MySettings.Default.LoadXml)
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    ''' <summary>
    ''' Clears the connection globals along with the socket, so the program sees no connection and
    ''' no port or address.
    ''' </summary>
    Private Sub ethTCPDisconnect()
        frmMain.ethTCP.Disconnect()
        MACHINE_CONNECTED = False
        COMPORT = "" : BAUD_RATE = "" : IP_ADDRESS = ""
    End Sub

    <Fact>
    Public Sub SendCommandAnswersCompletedOrTheErrorText()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               Dim pad As New TestPad
                               pad.Show()
                               ' "v" succeeds; "Q" gets error 1, whose text follows the Greek
                               ' setting. The setting is restored in Finally because it is shared
                               ' with later tests.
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
                               XMLEcr.My.MySettings.Default.Greek = True
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ClockSyncRefusesBadKeysAndSynchronises()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               WithDialog(Of ClockSync)(Sub() main.btnSyncClock.PerformClick(),
                                   Sub(f)
                                       ' Each pair is a key and a fragment of the message it must
                                       ' give: empty gives mandatory, 5 characters gives length
                                       ' 12, 12 characters with a letter gives numeric, and 12
                                       ' digits succeed.
                                       For Each c In {({"", "υποχρεωτικό"}), ({"12345", "μήκος 12"}), ({"12345678901a", "αριθμητικό"}), ({"123456789012", "επιτυχία"})}
                                           f.txtKey.Text = c(0)
                                           Answer(DialogResult.OK)
                                           f.btnSync.PerformClick()
                                           Assert.Contains(c(1), Shown.Single())
                                       Next
                                   End Sub)
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    ''' <summary>What the register holds for a key: "level-1 code/level-2 code".</summary>
    Private Shared Function KeyCodes(key As Integer) As String
        Dim status As Byte
        Dim p = frmMain.ethTCP.GetEthernetResponse($"B/{key}/0/", status).Split("/"c)
        Return p(3) & "/" & p(4)
    End Function

    ''' <summary>Clicks a key of the layout, picks group and function in the dialog it opens, and presses OK.</summary>
    Private Shared Sub ProgramKey(key As Button, group As GroupType, choose As Action(Of ComboBox))
        WithDialog(Of frmKeyboardSelect)(Sub() key.PerformClick(),
            Sub(d)
                ' The group combo's index equals the GroupType value.
                d.cmbGroups.SelectedIndex = CInt(group)
                choose(d.cmbDropDown)
                d.btnOk.PerformClick()
            End Sub)
    End Sub

    <Fact>
    Public Sub ProgramKeyboard_30KeysShowTheRegistersCaptionsAndTakeNewFunctionsOnBothLevels()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               ' Level is shared, so the layout opens on level 1 here and is put
                               ' back in Finally.
                               frmKeyboard5x6.Level = Lev.Level1
                               WithDialog(Of frmKeyboard5x6)(Sub() main.btnProgramKeyboard.PerformClick(),
                                   Sub(f)
                                       ' The stand-in's first keys: paper feed, open drawer, void; key 5 is SHIFT.
                                       Assert.Equal({"ΠΡΟΩΘΗΣΗ ΧΑΡΤΟΤΑΙΝΙΑΣ", "ΑΝΟΙΓΜΑ ΣΥΡΤΑΡΙΟΥ", "ΑΜΕΣΗ ΔΙΟΡΘΩΣΗ"}, {f.b1.Text, f.b2.Text, f.b3.Text})
                                       ' Every one of b1 to b30 carries a KeyboardKey read from
                                       ' the register.
                                       Assert.Equal(30, Enumerable.Range(1, 30).Count(Function(k) TypeOf f.Controls("b" & k).Tag Is KeyboardKey))

                                       ' Level 1: key 1 becomes item 3.
                                       Answer()
                                       ' Plus index 2 is item 3, code 2003, written as level 1 of
                                       ' key 1; level 2 keeps 13.
                                       ProgramKey(f.b1, GroupType.Plus, Sub(c) c.SelectedIndex = 2)
                                       Assert.Contains("επιτυχία", Shown.Last())
                                       Assert.Equal("ΕΙΔΟΣ 3", f.b1.Text)
                                       Assert.Equal("2003/13", KeyCodes(1))

                                       ' SHIFT switches to level 2, where key 2 (cancel receipt) becomes open drawer.
                                       f.b5.PerformClick()
                                       Assert.Equal("ΕΜΦΑΝΙΣΗ ΗΜΕΡΟΜΗΝΙΑΣ ΣΤHN ΟΘΟΝΗ", f.b1.Text)
                                       Assert.Equal("ΕΙΔΟΣ 1", f.b14.Text)
                                       Answer()
                                       ProgramKey(f.b2, GroupType.Functions, Sub(c) c.SelectedItem = "ΑΝΟΙΓΜΑ ΣΥΡΤΑΡΙΟΥ")
                                       Assert.Equal("ΑΝΟΙΓΜΑ ΣΥΡΤΑΡΙΟΥ", f.b2.Text)
                                       ' Key 2 was already open drawer on level 1, so both levels
                                       ' now hold code 14.
                                       Assert.Equal("14/14", KeyCodes(2))
                                       ' SHIFT again returns to level 1, where key 1 still shows
                                       ' item 3.
                                       f.b5.PerformClick()
                                       Assert.Equal("ΕΙΔΟΣ 3", f.b1.Text)
                                   End Sub)
                           Finally
                               frmKeyboard5x6.Level = Lev.Level1
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Theory>
    <InlineData(35, GetType(frmKeyboard5x7))>
    <InlineData(36, GetType(frmKeyboard6x6))>
    <InlineData(40, GetType(frmKeyboard5x8))>
    <InlineData(42, GetType(frmKeyboard6x7))>
    Public Sub ProgramKeyboardOpensTheLayoutOfTheKeyCount(keys As Integer, layout As Type)
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", CStr(keys))
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               Dim opened As Form = Nothing
                               Dim outer = Drive
                               ' Forms open before the click, such as the main window, are
                               ' excluded, so only the newly opened layout is caught.
                               Dim before = Application.OpenForms.Cast(Of Form).ToList()
                               Drive = Function(f)
                                           If Not f.Name.StartsWith("frmKeyboard") OrElse before.Contains(f) Then Return False
                                           opened = f
                                           ' Key 31, the first past the 5x6 layout, holds department 7 on the stand-in.
                                           Shown.Add(f.Controls.Find("b31", True).FirstOrDefault()?.Text)
                                           f.BeginInvoke(Sub() f.Close())
                                           Return True
                                       End Function
                               main.btnProgramKeyboard.PerformClick()
                               ' The hook is restored right after the click returns, before the
                               ' asserts.
                               Drive = outer
                               Assert.IsType(layout, opened)
                               Assert.Equal("ΤΜΗΜΑ 7", Shown.Last())
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExportedKeysComeBackOnImportAndAnotherRegistersFileIsRefused()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "xmlecr-keys.json")
                           Dim other = IO.Path.Combine(IO.Path.GetTempPath(), "xmlecr-keys-other.json")
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               IO.File.Delete(file)
                               WithDialog(Of frmKeyboard5x6)(Sub() main.btnProgramKeyboard.PerformClick(),
                                   Sub(f)
                                       Answer()
                                       ChooseFile(file)
                                       f.btnExport.PerformClick()
                                       ' The export carries the register's serial; the copy with
                                       ' another serial must be refused on import.
                                       Assert.Contains("DNF12345678", IO.File.ReadAllText(file))
                                       IO.File.WriteAllText(other, IO.File.ReadAllText(file).Replace("DNF12345678", "DNF87654321"))

                                       ' Key 1 changed on the register (level 1 open drawer, level 2 item 2).
                                       Dim status As Byte
                                       ' Writes key 1 directly as G/key/level/code/0/: level 1
                                       ' gets open drawer (14) and level 2 gets item 2 (2002).
                                       frmMain.ethTCP.GetEthernetResponse("G/1/0/14/0/", status)
                                       frmMain.ethTCP.GetEthernetResponse("G/1/1/2002/0/", status)

                                       Answer()
                                       ChooseFile(other)
                                       f.btnImport.PerformClick()
                                       Assert.Contains("ανήκει στη συσκευή DNF87654321", Shown.Single())
                                       ' The refused import leaves the register's key 1 as written
                                       ' just above.
                                       Assert.Equal("14/2002", KeyCodes(1))

                                       ' Three OKs are queued for the message boxes of the
                                       ' accepted import.
                                       Answer(DialogResult.OK, DialogResult.OK, DialogResult.OK)
                                       ChooseFile(file)
                                       f.btnImport.PerformClick()
                                       Assert.Contains("ολοκληρώθηκε", Shown.Last())
                                       ' Importing the exported file restores key 1 to 12/13 and
                                       ' key 14 to 153/2001, and the layout captions are
                                       ' refreshed.
                                       Assert.Equal("12/13", KeyCodes(1))
                                       Assert.Equal("153/2001", KeyCodes(14))
                                       Assert.Equal("ΠΡΟΩΘΗΣΗ ΧΑΡΤΟΤΑΙΝΙΑΣ", f.b1.Text)
                                   End Sub)
                           Finally
                               CloseMain(main)
                               IO.File.Delete(file)
                               IO.File.Delete(other)
                           End Try
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub TaxServiceDetailsAreRefusedWhenEmptyAndStoredWhenValid()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim main = StartWithDevice()
                           Try
                               Connect(frmMain.ConnectVia.EthernetTCP)
                               WithDialog(Of Stoixeia)(Sub() main.btnSyncGGPS.PerformClick(),
                                   Sub(f)
                                       ' Reads the register's stored details: its own number and
                                       ' an empty server link.
                                       f.btnReadAFM.PerformClick()
                                       Assert.Equal("094014201", f.txtAFM.Text)
                                       Assert.Equal("", f.txtServerLink.Text)

                                       ' Each row leaves one field empty and expects one message
                                       ' naming that field and saying it is mandatory.
                                       For Each c In {({"", "https://tax.example/in", "K1", "Α.Φ.Μ."}), ({"123456789", "", "K1", "διεύθυνσης"}), ({"123456789", "https://tax.example/in", "", "κλειδάριθμου"})}
                                           f.txtAFM.Text = c(0) : f.txtServerLink.Text = c(1) : f.txtKey.Text = c(2)
                                           Answer()
                                           f.btnProgram.PerformClick()
                                           Assert.Contains(c(3), Shown.Single())
                                           Assert.Contains("υποχρεωτικό", Shown.Single())
                                       Next

                                       f.txtAFM.Text = "123456789" : f.txtServerLink.Text = "https://tax.example/in" : f.txtPort.Text = "8443" : f.txtKey.Text = "K-1"
                                       f.chkEnableDisable.Checked = True
                                       Answer()
                                       f.btnProgram.PerformClick()
                                       Assert.Contains("επιτυχία", Shown.Single())

                                       f.txtAFM.Text = "" : f.txtServerLink.Text = "" : f.txtPort.Text = "" : f.txtKey.Text = ""
                                       ' The boxes are cleared first, so the values that come back
                                       ' can only have come from the register.
                                       f.btnReadAFM.PerformClick()
                                       Assert.Equal({"123456789", "https://tax.example/in", "8443", "K-1"}, {f.txtAFM.Text, f.txtServerLink.Text, f.txtPort.Text, f.txtKey.Text})
                                       Assert.True(f.chkEnableDisable.Checked)
                                   End Sub)
                               ' Reload proves that the link, port and key were also saved to the
                               ' program's settings.
                               XMLEcr.My.MySettings.Default.Reload()
                               Assert.Equal({"https://tax.example/in", "8443", "K-1"}, {XMLEcr.My.MySettings.Default.txtServerLink, XMLEcr.My.MySettings.Default.txtPort, XMLEcr.My.MySettings.Default.txtKey})
                           Finally
                               CloseMain(main)
                               ' Gives the following tests a fresh folder without the saved tax
                               ' details.
                               FreshProgramFolder()
                           End Try
                       End Using
                   End Sub)
    End Sub
End Class

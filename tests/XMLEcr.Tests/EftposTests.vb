Imports XMLEcr

''' <summary>EFTPOS slots, invoice issuer, web services and the day's files, against the register stand-in.</summary>
Public Class EftposTests
    ''' <summary>The main window started with the saved device and joined to the register through the connection dialog (TCP).</summary>
    Private Shared Function Connected(device As String) As frmMain
        ' Starts from a fresh program folder and puts the device setting in place before
        ' StartMain, so the new window is built with that device. "DNF" and "EDOWEB" give
        ' different windows, as the web-services test shows.
        FreshProgramFolder()
        XMLEcr.My.MySettings.Default.LoadXml = device
        Dim main = StartMain()
        ' Connects over TCP to the loopback address, where each caller has already opened a
        ' RegisterStandIn. The dialog is disposed when the Using ends. The assert stops a test
        ' early if the link failed, instead of letting every later press fail on its own.
        Using c As New frmConnection
            c.Show()
            ' The enum value is used as the radio index, so this holds only while ConnectVia's
            ' order matches the order of the dialog's radio items.
            c.rdVia.SelectedIndex = frmMain.ConnectVia.EthernetTCP
            c.txtIP.Text = "127.0.0.1"
            c.btnConnect.PerformClick()
        End Using
        Assert.True(Helper.MACHINE_CONNECTED)
        Return main
    End Function

    ''' <summary>The connection as the program has it at start: none.</summary>
    Private Shared Sub NoConnection()
        ' Clears the connection values on frmMain and Helper. They are not cleared when a main
        ' window closes, so a test that wants no connection must clear them itself.
        frmMain.CV = frmMain.ConnectVia.SerialPort
        frmMain.IsOldDevice = False
        Helper.COMPORT = "" : Helper.BAUD_RATE = "" : Helper.IP_ADDRESS = ""
        Helper.MACHINE_CONNECTED = False
    End Sub

    ''' <summary>
    ''' The order matters. The window closes first, then the connection values are cleared, and then
    ''' the settings are reset, so the next test starts without this test's device or connection.
    ''' </summary>
    Private Shared Sub Disconnect(main As frmMain)
        CloseMain(main)
        NoConnection()
        XMLEcr.My.MySettings.Default.Reset()
    End Sub

    ''' <summary>
    ''' Fills slot n by looking its controls up by name with the slot number as a suffix, so n must
    ''' be a slot the form has. A missing name gives Nothing and the cast or assignment throws. The
    ''' payment number counts from 1 and the list index from 0, so payment 2 checks item index 1.
    ''' </summary>
    Private Shared Sub Fill(f As frmEftPos, n As Integer, desc As String, ip As String, port As Integer, protocol As Short, bitmap As Integer, payment As Integer)
        ' Controls("name") searches only LayoutControl1's direct children, so these editors must
        ' sit directly inside it.
        f.LayoutControl1.Controls("eftPosDesc" & n).Text = desc
        f.LayoutControl1.Controls("txtIpAddress" & n).Text = ip
        CType(f.LayoutControl1.Controls("upPort" & n), NumericUpDown).Value = port
        CType(f.LayoutControl1.Controls("chkActive" & n), CheckBox).Checked = True
        CType(f.LayoutControl1.Controls("radioProtocol" & n), DevExpress.XtraEditors.RadioGroup).EditValue = protocol
        TypeInto(f.LayoutControl1.Controls("bitmapIndex" & n & "_1"), bitmap)
        CType(f.LayoutControl1.Controls("chkPayments" & n), CheckedListBox).SetItemChecked(payment - 1, True)
    End Sub

    ''' <summary>Types a number into a number box's text, as the user does.</summary>
    Private Shared Sub TypeInto(box As Control, value As Integer)
        ' Writes into the number box's inner TextBox instead of setting Value, so the box parses
        ' the text itself, as it does for a typed entry. First() throws if the box has no inner
        ' TextBox.
        box.Controls.OfType(Of TextBox).First().Text = CStr(value)
    End Sub

    ''' <summary>
    ''' Each step after a press reads the slot back from the register, so each assert checks what
    ''' the register holds, not only what the form shows.
    ''' </summary>
    <Fact>
    Public Sub EftposOnANewRegister_ProgramReadDeleteCheckProtocolAndARefusedValue()
        ' Everything runs on the UI thread. The register lives until the Using ends, after the
        ' main window has been closed by Disconnect.
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn()
                           Dim main = Connected("DNF")
                           Dim sent As String() = Nothing
                           ' WithDialog presses the EftPos button and runs the body against the
                           ' dialog it opens. The values sent are kept in sent, outside the
                           ' lambda, so the second opening can compare against them.
                           RegisterTests.WithDialog(Of frmEftPos)(Sub() main.BtnEftPos.PerformClick(),
                               Sub(f)
                                   ' The register here is started without "--old", and against it
                                   ' the button opens the frmEftPosNEW form.
                                   Assert.IsType(Of frmEftPosNEW)(f)
                                   ' Slot 1 gets protocol 2, first bitmap 3 and payment item 2
                                   ' (index 1). Slot 3 gets protocol 2, first bitmap 1 and payment
                                   ' item 4 (index 3).
                                   Fill(f, 1, "BANK A", "10.0.0.5", 2000, 2, 3, 2)
                                   Fill(f, 3, "BANK C", "10.0.0.7", 3000, 2, 1, 4)
                                   ' Only slot 1 gets a timeout. This is why the assert on slot 3
                                   ' below checks only its tail.
                                   f.upTimeout1.Value = 60
                                   TypeInto(f.bitmapIndex1_2, 2)
                                   TypeInto(f.bitmapIndex1_3, 4)
                                   TypeInto(f.bitmapIndex3_2, 4)
                                   TypeInto(f.bitmapIndex3_3, 2)
                                   ' Transaction index 2 of slot 1 and index 0 of slot 3 are
                                   ' checked. In the strings below they become 4 and 1.
                                   f.chkSynallages1.SetItemChecked(2, True)
                                   f.chkSynallages3.SetItemChecked(0, True)
                                   ' SlotFields gives each slot's line in the register's field
                                   ' order.
                                   sent = {f.SlotFields(1), f.SlotFields(3)}
                                   ' The register's order; payments and transactions as bits of their items' values.
                                   Assert.Equal("BANK A/10.0.0.5/2000/60/1/2/3/2/4/2/4/", sent(0))
                                   ' The last 13 characters of slot 3 are protocol 2, bitmaps
                                   ' 1/4/2, payments 8 (index 3) and transactions 1 (index 0).
                                   Assert.Equal("/2/1/4/2/8/1/", sent(1).Substring(sent(1).Length - 13))
                                   ' Programs slot 1 and then slot 3 on the register. The next
                                   ' dialog reads them back from there.
                                   f.btnProgram1.PerformClick()
                                   f.btnProgram3.PerformClick()
                                   ' Read back over a number typed since, the box shows the register's.
                                   TypeInto(f.bitmapIndex1_1, 0)
                                   f.btnRead1.PerformClick()
                                   Assert.Equal("3", f.bitmapIndex1_1.Text)
                               End Sub)
                           ' A second opening of the dialog, so the values can come only from the
                           ' register, not from the first form's controls.
                           RegisterTests.WithDialog(Of frmEftPos)(Sub() main.BtnEftPos.PerformClick(),
                               Sub(f)
                                   f.btnRead1.PerformClick()
                                   f.btnRead3.PerformClick()
                                   ' Every field of both slots comes back as it was sent, in a form opened afresh.
                                   Assert.Equal(sent, {f.SlotFields(1), f.SlotFields(3)})
                                   ' EditValue holds a Short. Comparing it with the Integer 2
                                   ' would fail, because Assert.Equal compares the boxed types as
                                   ' well.
                                   Assert.Equal(CShort(2), f.radioProtocol1.EditValue)
                                   ' The first bitmap box is enabled because slot 1's protocol is
                                   ' 2. The radio checks below show that protocol 1 disables the
                                   ' bitmap box.
                                   Assert.True(f.bitmapIndex1_1.Enabled AndAlso f.bitmapIndex1_1.Value = 3)
                                   ' Payment item 4 of slot 3 comes back as index 3.
                                   Assert.Equal({3}, f.chkPayments3.CheckedIndices.Cast(Of Integer))

                                   ' After a delete, reading slot 3 gives an empty description and
                                   ' no payments.
                                   f.btnDelete3.PerformClick()
                                   f.btnRead3.PerformClick()
                                   Assert.Equal("", f.eftPosDesc3.Text)
                                   Assert.Empty(f.chkPayments3.CheckedIndices.Cast(Of Integer))

                                   ' Answer() is called before each press that ends in a message
                                   ' box, and Shown collects the texts shown. The check on slot 1
                                   ' reports its address and port.
                                   Answer()
                                   f.btnCheck1.PerformClick()
                                   Assert.Contains(Shown, Function(s) s.Contains("OK 10.0.0.5:2000"))
                                   Answer()
                                   ' Slot 3 was deleted above, so its check is answered with
                                   ' message {10}.
                                   f.btnCheck3.PerformClick()
                                   Assert.Contains(Shown, Function(s) s.Contains("{10} Το τερματικό EFTPOS δεν έχει οριστεί"))

                                   ' Only the radio group is changed here, so the enabled state
                                   ' follows from the protocol value alone: 2 enables the second
                                   ' bitmap box and 1 disables it.
                                   f.radioProtocol2.EditValue = CShort(2)
                                   Assert.True(f.bitmapIndex2_2.Enabled)
                                   f.radioProtocol2.EditValue = CShort(1)
                                   Assert.False(f.bitmapIndex2_2.Enabled)

                                   ' An address part above 255 is not a valid IPv4 address.
                                   ' Programming slot 2 with it ends in message {3}.
                                   f.txtIpAddress2.Text = "300.1.1.1"
                                   Answer()
                                   f.btnProgram2.PerformClick()
                                   Assert.Contains(Shown, Function(s) s.Contains("{3} Μη έγκυρη τιμή"))
                               End Sub)
                           ' Disconnect runs inside the Using, so the main window closes while the
                           ' register is still up.
                           Disconnect(main)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub EftposOnAnOldRegister_ProgramsAndReadsBack()
        OnUiThread(Sub()
                       ' With "--old" the button opens the plain frmEftPos and not its NEW form.
                       Using reg As New RegisterStandIn("--old")
                           Dim main = Connected("DNF")
                           RegisterTests.WithDialog(Of frmEftPos)(Sub() main.BtnEftPos.PerformClick(),
                               Sub(f)
                                   Assert.IsNotType(Of frmEftPosNEW)(f)
                                   ' Slot 2 gets protocol 1, bitmap 0 and payment item 5 (index
                                   ' 4).
                                   Fill(f, 2, "OLD", "10.0.0.9", 4000, 1, 0, 5)
                                   Answer()
                                   f.btnProgram2.PerformClick()
                                   Assert.Contains(Shown, Function(s) s.Contains("επιτυχία"))
                                   ' The description is cleared before the read, so "OLD" can only
                                   ' come from the register.
                                   f.eftPosDesc2.Text = ""
                                   f.btnRead2.PerformClick()
                                   Assert.Equal("OLD", f.eftPosDesc2.Text)
                               End Sub)
                           Disconnect(main)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub IssuerDetailsReadChangeProgramReadBack()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn()
                           Dim main = Connected("DNF")
                           RegisterTests.WithDialog(Of frmIssuerInfo)(Sub() main.BarButtonItem2.PerformClick(),
                               Sub(f)
                                   ' A new register holds no issuer, so the first read gives an
                                   ' empty name.
                                   f.btnRead.PerformClick()
                                   Assert.Equal("", f.txtName.Text)
                                   ' The values and the boxes are paired by index. The loop runs
                                   ' over all seven pairs, 0 to 6.
                                   Dim values = {"SHOP LTD", "RETAIL", "MAIN ST 1", "ATHENS", "094014201", "A ATHENS", "2100000000"}
                                   Dim boxes = {f.txtName, f.txtActivity, f.txtAddress, f.txtCity, f.txtAfm, f.txtDoy, f.txtPhone}
                                   For i = 0 To 6
                                       boxes(i).Text = values(i)
                                   Next
                                   f.btnProgram.PerformClick()
                                   ' All boxes are emptied before the read, so every value
                                   ' compared below comes back from the register.
                                   For Each b In boxes
                                       b.Text = ""
                                   Next
                                   f.btnRead.PerformClick()
                                   Assert.Equal(values, boxes.Select(Function(b) b.Text))

                                   ' The register refuses this Α.Φ.Μ. with message {108}. The read
                                   ' after it shows that the refused program left the earlier
                                   ' number in place.
                                   f.txtAfm.Text = "12345"
                                   Answer()
                                   f.btnProgram.PerformClick()
                                   Assert.Contains(Shown, Function(s) s.Contains("{108} Ίδιος ή μη έγκυρος Α.Φ.Μ."))
                                   f.btnRead.PerformClick()
                                   Assert.Equal("094014201", f.txtAfm.Text)
                               End Sub)
                           Disconnect(main)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub ActivateServicesShowsForAListedCaptionAndReachesTheRegister()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn()
                           ' With device "EDOWEB" the XML group's caption and the Activate Web
                           ' Pages item change, and the item is always visible.
                           Dim main = Connected("EDOWEB")
                           Assert.Equal("LANRERO EDO WEB", main.barXML.Caption)
                           Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Always, main.btnActivateWebPages.Visibility)
                           RegisterTests.WithDialog(Of frmActivateWebPages)(Sub() main.btnActivateWebPages.PerformClick(),
                               Sub(f)
                                   ' Service 1 is activated, then unchecked only on the form. The
                                   ' read checks it again from the register.
                                   f.chkServices.SetItemChecked(1, True)
                                   f.btnActivate.PerformClick()
                                   f.chkServices.SetItemChecked(1, False)
                                   f.btnRead.PerformClick()
                                   Assert.Equal({1}, f.chkServices.CheckedIndices.Cast(Of Integer))
                               End Sub)
                           Disconnect(main)

                           ' The same register serves a second connection. With "DNF" the item is
                           ' never visible.
                           main = Connected("DNF")
                           Assert.Equal(DevExpress.XtraBars.BarItemVisibility.Never, main.btnActivateWebPages.Visibility)
                           Disconnect(main)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub DayFiles_NoConnectionOpensTheDialog_ThenTheRegistersAnswerIsShown()
        OnUiThread(Sub()
                       ' Starts with no connection, so the send must first ask for one.
                       FreshProgramFolder()
                       NoConnection()
                       XMLEcr.My.MySettings.Default.LoadXml = "DNF"
                       Dim main = StartMain()
                       Dim dialogOpened = False
                       RegisterTests.WithDialog(Of UploadSFiles)(Sub() main.btnUploadSFiles.PerformClick(),
                           Sub(f)
                               ' Drive is swapped only for the one press. The swap records that a
                               ' frmConnection was handed to it and returns False. The earlier
                               ' Drive is put back before the asserts run.
                               Dim inner = Drive
                               Drive = Function(d)
                                           If TypeOf d Is frmConnection Then dialogOpened = True
                                           Return False
                                       End Function
                               f.btnSend.PerformClick()
                               Drive = inner
                               Assert.True(dialogOpened)
                               ' No connection was made, so no result is written to the label.
                               Assert.Equal("", f.lblResult.Text)
                           End Sub)
                       ' Only the window is closed here. Connected starts a fresh program folder
                       ' again for the second half.
                       CloseMain(main)

                       Using reg As New RegisterStandIn()
                           main = Connected("DNF")
                           RegisterTests.WithDialog(Of UploadSFiles)(Sub() main.btnUploadSFiles.PerformClick(),
                               Sub(f)
                                   Answer()
                                   f.btnSend.PerformClick()
                                   ' Until the register has a link to the Γ.Γ.Π.Σ., the send ends
                                   ' in message {11}.
                                   Assert.Contains(Shown, Function(s) s.Contains("{11} Η σύνδεση με τη Γ.Γ.Π.Σ. δεν έχει οριστεί"))
                                   ' Writes a command straight to the register over frmMain's TCP
                                   ' link. After it, the same send succeeds and reports the files
                                   ' sent.
                                   frmMain.ethTCP.GetEthernetResponse("]/1///https:~~tax.example/443/KEY1//", 0)
                                   f.btnSend.PerformClick()
                                   Assert.Equal("Στάλθηκαν 2 αρχεία. Σύνολο αποσταλμένων: 2.", f.lblResult.Text)
                               End Sub)
                           Disconnect(main)
                       End Using
                   End Sub)
    End Sub
End Class

Imports XMLEcr

''' <summary>The rules frmPLU's transfers rest on, with a device whose one table has every kind of field.</summary>
Public Class TableRuleTests

    ''' <summary>A table of every field type and attribute; the register's copy has max records.</summary>
    Private Shared Function Device(max As Integer) As XElement
        ' The same table is saved twice with different max values. The register reads a copy with
        ' 5 records, the program a copy with 6. That gap drives the out-of-range errors below.
        ' Error 4's text after the colon is the part the program shows.
        Return <Device db="TST">
                   <DeviceInfo group="load" c="Device"><Model c="Model" v="1">TEST</Model></DeviceInfo>
                   <Group group="db" c="Programming">
                       <PLU c="Items" cmd="p P" cmdt="r w" max=<%= max %>>
                           <Code type="integer" c="No" length="3" autoinc="t" fixed="1"/>
                           <Name type="string" c="Name" length="8" escchar="~" autofill="t"/>
                           <Note type="string" c="Note" length="20" maxlength="4"/>
                           <Dept type="integer" c="Dept" length="2"/>
                           <Price type="amount" c="Price" length="12"/>
                           <Qty type="quantity" c="Qty" length="10"/>
                           <Enums type="enums" name="Vat" c="VAT" machineAligned="t"><A c="A">7</A><B c="B">9</B></Enums>
                           <Opt type="flags" c="Options"><X c="X">1</X><Y c="Y">2</Y><Z c="Z">4</Z></Opt>
                           <OnOff type="bit" c="On" length="1"/>
                           <Local type="string" c="Local" length="5" exclude="t"/>
                       </PLU>
                   </Group>
                   <Group group="ErrorCodes" c="Error codes"><Error id="4">Record number out of range:Εκτός ορίων</Error></Group>
               </Device>
    End Function

    <Fact>
    Public Sub FieldsGoToTheRegisterAndBackByTheirTypes_T23Fix_AndRegisterErrorsStopOrSkip()
        ' RegisterStandIn is started with "--xml" pointing at this file, so the register side
        ' holds 5 records.
        Dim registerXml = IO.Path.Combine(IO.Path.GetTempPath(), "xmlecr_tst.xml")
        Device(5).Save(registerXml)
        ' Using disposes RegisterStandIn when the test ends, even on a failed assertion.
        Using New RegisterStandIn("--xml", registerXml)
            OnUiThread(Sub()
                           FreshProgramFolder()
                           ' The program's copy goes under XML as "_TST.xml" with max 6. LoadXml
                           ' "TST" chooses it and is saved before StartMain so the start reads it.
                           Device(6).Save(IO.Path.Combine(Application.StartupPath, "XML", "_TST.xml"))
                           XMLEcr.My.MySettings.Default.LoadXml = "TST"
                           XMLEcr.My.MySettings.Default.Save()
                           Dim main = StartMain()
                           Try
                               ' Row 5: Dept 0 and a slash in Name. Row 7: past the register's 5
                               ' records. Both rows get Price 1.5, Qty 2, Vat 9, X=1 Y=0 Z=1,
                               ' OnOff 1, and a Local value.
                               For Each r In {"5, 'A/B', 'LONGNOTE', 0", "7, 'C', '', 3"}
                                   ExecuteSql("INSERT INTO PLU (PROFILE_ID, Code, Name, Note, Dept, Price, Qty, Vat, X, Y, Z, OnOff, Local) VALUES (1, " & r & ", 1.5, 2, '9', 1, 0, 1, 1, 'keep')")
                               Next
                               Dim p As New frmSelectProfile
                               p.Show()
                               p.lkProfile.EditValue = 1
                               p.btnOk.PerformClick()
                               Dim c As New frmConnection
                               c.Show()
                               c.rdVia.SelectedIndex = frmMain.ConnectVia.EthernetTCP
                               c.txtIP.Text = "127.0.0.1"
                               c.btnConnect.PerformClick()
                               main.NAVBAR.OnLinkClicked(main.NAVBAR.Groups.SelectMany(Function(g) g.ItemLinks).First(Function(l) CStr(l.Item.Tag) = "PLU"))
                               Dim f = main.MdiChildren.OfType(Of frmPLU).Single()

                               ' Fixed number, autofill text with its escape, maxlength, decimals, the
                               ' choice's place, the flags' sum, a bit, no tail slash, no excluded field;
                               ' record 7 is past the register's 5: No stops the upload there.
                               Answer(DialogResult.No)
                               ' The answer is queued before the click because the question
                               ' appears inside the upload.
                               f.btnUpload.PerformClick()
                               ' Code 5 with fixed length 3 gives 005. "A/B" has its slash escaped
                               ' to "~" and is filled to 8 characters. Note is cut to its
                               ' maxlength 4. Vat 9 is B, the second item, sent as 1. The flags
                               ' sum 1+4 = 5.
                               Assert.Contains("> P/005/A~B     /LONG/0/1.50/2.000/1/5/1" & vbCrLf, f.txtDebug.Text)
                               ' Record 7 is still sent; the register's error comes back only
                               ' after it.
                               Assert.Contains("> P/007/", f.txtDebug.Text)
                               ' The list entry holds the record's code, the error id in braces,
                               ' and the error's text after its colon.
                               Assert.Equal("7: {4} Εκτός ορίων", f.listBx.Items(0))

                               ' With T23Fix set, the Dept value stored as 0 goes out as 1. The
                               ' flag is reset at once so the later steps see it off.
                               frmMain.T23Fix = True
                               Answer(DialogResult.No)
                               f.btnUpload.PerformClick()
                               frmMain.T23Fix = False
                               Assert.Contains("> P/005/A~B     /LONG/1/1.50/", f.txtDebug.Text)

                               ' Record 6 is past the register's records: No keeps the table as it was.
                               Answer(DialogResult.No)
                               ' The download asks for records up to the program's 6, and the
                               ' register refuses record 6.
                               f.btnDownload.PerformClick()
                               ' Answering No leaves the local table untouched, still with both
                               ' inserted rows.
                               Assert.Equal(2, GetDataTable("SELECT * FROM PLU", "TST").Rows.Count)

                               ' Yes goes on without it; records holding no text are left out.
                               Answer(DialogResult.Yes)
                               ' After Yes the table is replaced by what the register holds.
                               ' Record 7 was refused there, so only record 5 comes back.
                               f.btnDownload.PerformClick()
                               Dim row = GetDataTable("SELECT * FROM PLU", "TST").Rows.Cast(Of DataRow).Single()
                               ' The values read back undo the upload: "~" back to "/", Vat place
                               ' 1 back to 9, and flags 5 back to X and Z. Dept is 1, as sent with
                               ' T23Fix. Local is empty because the excluded field is never read
                               ' and the row was replaced.
                               Assert.Equal({"5", "A/B", "LONG", "1", "1.5", "2", "9", "True", "False", "True", "True", ""},
                                            {"Code", "Name", "Note", "Dept", "Price", "Qty", "Vat", "X", "Y", "Z", "OnOff", "Local"}.Select(Function(n) Convert.ToString(row(n), Globalization.CultureInfo.InvariantCulture)))
                           Finally
                               ' Settings are reset and saved so later tests start from the
                               ' defaults, not from TST.
                               CloseMain(main)
                               XMLEcr.My.MySettings.Default.Reset()
                               XMLEcr.My.MySettings.Default.Save()
                           End Try
                       End Sub)
        End Using
    End Sub
End Class

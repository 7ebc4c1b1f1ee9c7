Imports System.IO
Imports XMLEcr

''' <summary>
''' Devices, profiles and their databases and the rules they rest on,
''' through the Jet stand-in.
''' </summary>
Public Class DatabaseTests

    ''' <summary>A fresh program folder whose device is already chosen, and the main window started.</summary>
    Private Shared Function StartWithDevice() As frmMain
        ' Starts and closes the main window once in a fresh folder, because the first start turns
        ' the pending device file into the device's database, as the first test shows. Then
        ' LoadXml is set to "DNF" and saved, so the second start, which is the one returned, comes
        ' up with that device already chosen.
        FreshProgramFolder()
        CloseMain(StartMain())
        XMLEcr.My.MySettings.Default.LoadXml = "DNF"
        XMLEcr.My.MySettings.Default.Save()
        Return StartMain()
    End Function

    ''' <summary>
    ''' OnLinkClicked takes a link, not an item, so this searches every group's links for the one
    ''' whose Item is the given button. First throws if no group holds a link to it.
    ''' </summary>
    Private Shared Function Link(main As frmMain, item As DevExpress.XtraNavBar.NavBarItem) As DevExpress.XtraNavBar.NavBarItemLink
        Return main.NAVBAR.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).SelectMany(Function(g) g.ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink)).First(Function(l) l.Item Is item)
    End Function

    ''' <summary>Does the body in the dialog once it is shown.</summary>
    Private Shared Sub WhenShown(dialog As Form, body As Action)
        ' The handler starts as Nothing so that the lambda can refer to itself and remove itself.
        ' Because it unsubscribes before running the body, the body runs only on the first Shown
        ' of that form instance, and a later showing of the same form does not run it again.
        Dim handler As EventHandler = Nothing
        handler = Sub()
                      RemoveHandler dialog.Shown, handler
                      body()
                  End Sub
        AddHandler dialog.Shown, handler
    End Sub

    ''' <summary>
    ''' Every query in these tests goes to the "DNF" database.
    ''' </summary>
    Private Shared Function Rows(sql As String) As DataTable
        Return GetDataTable(sql, "DNF")
    End Function

    <Fact>
    Public Sub PendingDeviceBecomesItsDatabaseAndTheChosenDeviceComesBack()
        OnUiThread(Sub()
                       Dim dir = FreshProgramFolder()
                       Dim main = StartMain()
                       ' After the first start in a fresh folder, the database and the device's
                       ' XML exist and the underscore-prefixed pending XML is gone. That pending
                       ' file is what gets turned into the device.
                       Assert.True(File.Exists(Path.Combine(dir, "DB", "DNF.mdb")))
                       Assert.True(File.Exists(Path.Combine(dir, "XML", "DNF.xml")))
                       Assert.False(File.Exists(Path.Combine(dir, "XML", "_DNF.xml")))
                       ' The choice is saved before closing so the next StartMain loads this
                       ' device.
                       XMLEcr.My.MySettings.Default.LoadXml = "DNF"
                       XMLEcr.My.MySettings.Default.Save()
                       CloseMain(main)

                       main = StartMain()
                       ' The caption shows the device name from its XML, with the database name in
                       ' brackets.
                       Assert.Equal("NOVA II (DNF)", main.barXML.Caption)
                       Dim groups = main.NAVBAR.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).ToList()
                       Dim tables = groups.First(Function(g) g.Caption = "Programming").ItemLinks.Cast(Of DevExpress.XtraNavBar.NavBarItemLink).Select(Function(l) l.Caption).ToList()
                       ' The Programming group lists its tables in this order, and the last
                       ' caption is the one the XML gives.
                       Assert.Equal({"Items", "Departments", "Clerks", "Customers", "Receipt footer", "Εικονίδια"}, tables)
                       Assert.Contains("Στατιστικά", groups.Select(Function(g) g.Caption))
                       ' The tables as the device's XML gives them, with the DEFAULT profile.
                       Assert.Equal({"PLU_ID", "PROFILE_ID", "Code", "Barcode", "Description", "Price", "Dept", "Stock", "VatClass", "Active", "FreePrice", "Weighed"}, Rows("SELECT * FROM PLU").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
                       ' A new database holds exactly one profile, DEFAULT.
                       Assert.Equal({"DEFAULT"}, Rows("SELECT ProfileName FROM PROFILE").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
                       Assert.Contains("TOTALSALES", Rows("SELECT * FROM STATS").Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName))
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AddDeviceMakesItsDatabaseCopiesTheFileAndOffersItChosen()
        OnUiThread(Sub()
                       ' A device is chosen already: the new one is offered chosen all the same.
                       Dim main = StartWithDevice()
                       ' The program folder is read from Application.StartupPath, because
                       ' StartWithDevice does not return it.
                       Dim dir = Application.StartupPath
                       Dim source = Path.Combine(Path.GetTempPath(), "DNK.xml")
                       ' The copy differs from DNF.xml only in its db attribute and its caption.
                       ' That makes it a second device, DNK, whose caption can be looked for in
                       ' the messages.
                       File.WriteAllText(source, File.ReadAllText(Path.Combine(dir, "XML", "DNF.xml")).Replace("db=""DNF""", "db=""DNK""").Replace("NOVA II (DNF)", "MIRKA III (DNK)"))
                       Dim chosen As Object = Nothing
                       ' The device dialog opened after the add is read for its selected value and
                       ' then closed. chosen must end up as "DNK" even though DNF was chosen
                       ' before.
                       WhenShown(XMLEcr.My.MyProject.Forms.frmSelectDevice, Sub()
                                                                         chosen = XMLEcr.My.MyProject.Forms.frmSelectDevice.rdSelect.EditValue
                                                                         XMLEcr.My.MyProject.Forms.frmSelectDevice.Close()
                                                                     End Sub)
                       ' Both prompts of the add are answered Yes, and the file dialog is set to
                       ' return the prepared source file.
                       Answer(DialogResult.Yes, DialogResult.Yes)
                       FileToChoose = source
                       main.NAVBAR.OnLinkClicked(Link(main, main.btnCreateDatabase))
                       ' Joining the messages with "|" lets one Contains check search all of them
                       ' at once.
                       Assert.Contains("MIRKA III (DNK)", String.Join("|", Shown))
                       Assert.True(File.Exists(Path.Combine(dir, "DB", "DNK.mdb")))
                       Assert.True(File.Exists(Path.Combine(dir, "XML", "DNK.xml")))
                       Assert.Equal("DNK", chosen)
                       ' The same device added again, after a restart: its file in the XML folder is replaced.
                       CloseMain(main)
                       main = StartMain()
                       ' On the second add the second prompt is answered No and a final OK is
                       ' given. The last message shown must be the one about using the new device.
                       Answer(DialogResult.Yes, DialogResult.No, DialogResult.OK)
                       FileToChoose = source
                       main.NAVBAR.OnLinkClicked(Link(main, main.btnCreateDatabase))
                       Assert.Contains("Για να χρησιμοποιήσετε τη νέα συσκευή", Shown.Last())
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SelectDeviceOfflineShowsItsFieldsAndLoadsItsGroups()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       Dim main = StartMain()
                       Dim dlg = XMLEcr.My.MyProject.Forms.frmSelectDevice
                       Dim items As String = Nothing
                       WhenShown(dlg, Sub()
                                          dlg.rdSelect.EditValue = "DNF"
                                          ' Controls.Find with True also searches nested
                                          ' containers, and Single requires exactly one control
                                          ' named MaxPlus. Its text is read after DNF is selected,
                                          ' so it reflects that device.
                                          items = dlg.Controls.Find("MaxPlus", True).Single().Text
                                          ' Work offline is checked before Ok, so the device's
                                          ' groups are loaded without contacting it.
                                          dlg.chkWorkOffline.Checked = True
                                          dlg.btnOk.PerformClick()
                                      End Sub)
                       main.NAVBAR.OnLinkClicked(Link(main, main.btnXmlLoad))
                       Assert.Equal("200", items)
                       Assert.Equal("DNF", XMLEcr.My.MySettings.Default.LoadXml)
                       Assert.Equal("NOVA II (DNF)", main.barXML.Caption)
                       Assert.Contains("Programming", main.NAVBAR.Groups.Cast(Of DevExpress.XtraNavBar.NavBarGroup).Select(Function(g) g.Caption))
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SelectProfileListsThemNamesTheGroupAndAsksForOne()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       ' Shop gets PROFILE_ID 2 after DEFAULT's 1, which is why 2 is chosen below
                       ' and asserted after.
                       ExecuteSql("INSERT INTO PROFILE (ProfileName) VALUES ('Shop')")
                       Dim dlg = XMLEcr.My.MyProject.Forms.frmSelectProfile
                       Dim listed As List(Of String) = Nothing
                       WhenShown(dlg, Sub()
                                          listed = CType(dlg.lkProfile.Properties.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("ProfileName"))).ToList()
                                          ' The first Ok is pressed with nothing chosen, which
                                          ' must show the request to pick a profile, asserted
                                          ' after. DoEvents lets that finish before the real
                                          ' choice of 2 is made and confirmed.
                                          dlg.btnOk.PerformClick()
                                          Application.DoEvents()
                                          dlg.lkProfile.EditValue = 2
                                          dlg.btnOk.PerformClick()
                                      End Sub)
                       main.NAVBAR.OnLinkClicked(Link(main, main.btnProfileSelect))
                       Assert.Equal({"DEFAULT", "Shop"}, listed)
                       Assert.Contains("Παρακαλώ επιλέξτε προφίλ από τη λίστα", String.Join("|", Shown))
                       Assert.Equal("Shop", main.barProfile.Caption)
                       Assert.Equal(2, PROFILE_ID)
                       ' Opened again, it shows the chosen profile, which Ok keeps.
                       dlg.Dispose()
                       dlg = XMLEcr.My.MyProject.Forms.frmSelectProfile
                       Dim preselected As Object = Nothing
                       WhenShown(dlg, Sub()
                                          ' The new dialog must open with the active profile, ID
                                          ' 2, already selected.
                                          preselected = dlg.lkProfile.EditValue
                                          dlg.btnOk.PerformClick()
                                      End Sub)
                       main.NAVBAR.OnLinkClicked(Link(main, main.btnProfileSelect))
                       Assert.Equal(2, CInt(preselected))
                       ' Both the caption and the ID are checked as strings in one array, so a
                       ' mismatch shows both.
                       Assert.Equal({"Shop", "2"}, {main.barProfile.Caption, CStr(PROFILE_ID)})
                       CloseMain(main)
                   End Sub)
    End Sub

    ''' <summary>Presses Insert and waits until the import has ended.</summary>
    Private Shared Sub Insert(frm As frmImport)
        ' The import runs on BackgroundWorker1, so messages are pumped until the worker is idle
        ' and Insert is enabled again. The Enabled check also covers the moment before the worker
        ' has started. After 20 seconds the wait gives up and the assertions that follow report
        ' the failure.
        frm.btnInsert.PerformClick()
        Dim until = Date.Now.AddSeconds(20)
        Do While (frm.BackgroundWorker1.IsBusy OrElse Not frm.btnInsert.Enabled) AndAlso Date.Now < until
            Application.DoEvents()
        Loop
    End Sub

    <Fact>
    Public Sub ImportACsvFileIntoTheItemsOfTheChosenProfile()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       ' The profile is set on the main window directly rather than through the
                       ' profile dialog.
                       main.barProfile.Caption = "DEFAULT"
                       PROFILE_ID = 1
                       Dim csv = Path.Combine(Path.GetTempPath(), "items.csv")
                       ' The file is semicolon-separated, uses a decimal comma in "1,50", and is
                       ' written in code page 1253. The second description is longer than the
                       ' column keeps.
                       File.WriteAllText(csv, "Name;Price;Vat" & vbCrLf & "Coffee;1,50;B 13%" & vbCrLf & "A very long description text here;12;C 6%" & vbCrLf, Text.Encoding.GetEncoding(1253))
                       main.btnImportComma.PerformClick()
                       Dim frm = main.MdiChildren.OfType(Of frmImport).Single()
                       frm.cmbLook.EditValue = "Είδη"
                       frm.chkOnomasies.Checked = True
                       FileToChoose = csv
                       ' The file is picked through the Button nested inside btnImport, which uses
                       ' FileToChoose.
                       frm.btnImport.Controls.OfType(Of Button).Single().PerformClick()
                       ' More than one item in the mapping panel means the file's columns were
                       ' read. Otherwise the messages shown are given as the reason for the
                       ' failure.
                       Assert.True(frm.LayoutControl2.Items.Count > 1, String.Join("|", Shown))
                       ' The mapping panel's combos by their fields' captions.
                       Dim Mapping = Function() frm.LayoutControl2.Items.OfType(Of DevExpress.XtraLayout.LayoutControlGroup).SelectMany(Function(g) g.Items.OfType(Of DevExpress.XtraLayout.LayoutControlItem)).Where(Function(i) TypeOf i.Control Is DevExpress.XtraEditors.ComboBoxEdit).ToDictionary(Function(i) i.Text, Function(i) CType(i.Control, DevExpress.XtraEditors.ComboBoxEdit))
                       Dim map = Mapping()
                       map("Description").EditValue = "Name"
                       map("Price").EditValue = "Price"
                       map("VAT").EditValue = "Vat"
                       ' The chosen profile is the main window's: only the warning and the end are shown.
                       Answer(DialogResult.Yes, DialogResult.OK)
                       Insert(frm)
                       Assert.Equal(2, Shown.Count)
                       Assert.True(Rows("SELECT * FROM PLU").Rows.Count = 2, String.Join("|", Shown))
                       ' ORDER BY Code makes row 0 the Coffee line, since codes follow the file's
                       ' order.
                       Dim t = Rows("SELECT PROFILE_ID, Code, [Description], Price, Dept, VatClass, Active FROM PLU ORDER BY Code")
                       Assert.Equal(2, t.Rows.Count)
                       ' Assert.Equal on Object uses Equals, so the type matters. PROFILE_ID and
                       ' Code must come back as Double 1.0 and 2.0, not as Integer.
                       Assert.Equal(New Object() {1.0, 1.0, 2.0}, New Object() {t.Rows(0)("PROFILE_ID"), t.Rows(0)("Code"), t.Rows(1)("Code")})
                       ' The long description is cut to 22 characters: "A very long description
                       ' text here" becomes "A very long descriptio".
                       Assert.Equal(New Object() {"Coffee", "A very long descriptio"}, New Object() {t.Rows(0)("Description"), t.Rows(1)("Description")})
                       ' "1,50" must be read as 1.5 and "12" as 12. Comparing with CDec makes the
                       ' check independent of the type the table returns.
                       Assert.True(CDec(t.Rows(0)("Price")) = 1.5D AndAlso CDec(t.Rows(1)("Price")) = 12D)
                       ' The VAT texts "B 13%" and "C 6%" are stored as the classes "2" and "3",
                       ' as text.
                       Assert.Equal(New Object() {"2", "3"}, New Object() {t.Rows(0)("VatClass"), t.Rows(1)("VatClass")})
                       ' Dept was not mapped, so it takes the value 1.0.
                       Assert.Equal(1.0, t.Rows(0)("Dept"))

                       ' A table whose first field is a check box: the columns are still found by their captions.
                       Dim clerk = MAINXML.Descendants("CLERK").Single()
                       ' Moving Active to the front of the CLERK definition in MAINXML makes a
                       ' check box the table's first field for the next import.
                       Dim active = clerk.Element("Active")
                       active.Remove()
                       clerk.AddFirst(active)
                       File.WriteAllText(csv, "Pin;Name;Level" & vbCrLf & "1234;Maria;Manager" & vbCrLf, Text.Encoding.GetEncoding(1253))
                       frm.cmbLook.EditValue = "Χειριστές"
                       FileToChoose = csv
                       frm.btnImport.Controls.OfType(Of Button).Single().PerformClick()
                       map = Mapping()
                       ' Only Name is mapped, so the other CSV columns are ignored.
                       map("Name").EditValue = "Name"
                       Answer(DialogResult.Yes, DialogResult.OK)
                       Insert(frm)
                       ' Single requires exactly one clerk row, and it must hold the mapped name.
                       Assert.Equal("Maria", Rows("SELECT ClerkName FROM CLERK").Rows.Cast(Of DataRow).Single()(0))

                       ' A table but no file: the import's error is shown.
                       frm.Close()
                       main.btnImportComma.PerformClick()
                       frm = main.MdiChildren.OfType(Of frmImport).Single()
                       frm.cmbLook.EditValue = "Είδη"
                       Answer(DialogResult.Yes, DialogResult.OK)
                       Insert(frm)
                       Assert.Equal(2, Shown.Count)

                       ' No profile at all: the user is sent to make one, and nothing is deleted or inserted.
                       ExecuteSql("DELETE FROM PROFILE")
                       main.barProfile.Caption = "Προφίλ"
                       Answer(DialogResult.OK)
                       Insert(frm)
                       Assert.Contains("για να δημιουργήσετε ένα νέο Προφίλ", Shown.Single())
                       Assert.Equal(1, Rows("SELECT * FROM CLERK").Rows.Count)
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExecuteSqlScriptRunsOnItsDeviceAndShowsTheEnginesMessage()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       ' The part of the file name before "@" is DNF, the chosen device. The
                       ' script holds two statements split by ";" and a line feed.
                       Dim good = Path.Combine(Path.GetTempPath(), "DNF@x.sql")
                       File.WriteAllText(good, "INSERT INTO PROFILE (ProfileName) VALUES ('One');" & vbLf & "INSERT INTO PROFILE (ProfileName) VALUES ('Two');")
                       Answer(DialogResult.OK)
                       FileToChoose = good
                       main.btnExecuteSql.PerformClick()
                       Assert.True(String.Join("|", Shown).Contains("H εκτέλεση του script έγινε με επιτυχία."), String.Join("|", Shown))
                       ' The count is 3: DEFAULT plus the two inserted profiles.
                       Assert.Equal(3, Rows("SELECT * FROM PROFILE").Rows.Count)

                       ' Running a statement on a missing table must pass SQLite's own error text
                       ' through to the message.
                       File.WriteAllText(good, "INSERT INTO NOSUCH VALUES (1);")
                       Answer(DialogResult.OK)
                       FileToChoose = good
                       main.btnExecuteSql.PerformClick()
                       Assert.Contains("no such table: NOSUCH", String.Join("|", Shown))
                       CloseMain(main)
                   End Sub)
    End Sub

    ''' <summary>Backs up every device's database to the folder, through the menu and the backup form.</summary>
    Private Shared Sub BackUp(main As frmMain, folder As String)
        Dim dlg = XMLEcr.My.MyProject.Forms.frmBackupDatabases
        WhenShown(dlg, Sub()
                           ' The folder is typed into btnSaveTo and all devices are checked before
                           ' the backup runs. The dialog is closed afterwards so btnBackup's call
                           ' returns.
                           dlg.btnSaveTo.Text = folder
                           dlg.chkSelectAll.Checked = True
                           dlg.btnBackup.PerformClick()
                           dlg.Close()
                       End Sub)
        main.btnBackup.PerformClick()
    End Sub

    <Fact>
    Public Sub BackupCopiesTheCheckedDevicesDatabasesToTheChosenFolder()
        OnUiThread(Sub()
                       Dim dir = FreshProgramFolder()
                       ' A second pending device file, DNK, is added before the first start, so
                       ' both it and DNF become devices.
                       File.WriteAllText(Path.Combine(dir, "XML", "_DNK.xml"), File.ReadAllText(Path.Combine(dir, "XML", "_DNF.xml")).Replace("db=""DNF""", "db=""DNK""").Replace("NOVA II (DNF)", "MIRKA III (DNK)"))
                       Dim main = StartMain()
                       Dim folder = Path.Combine(Path.GetTempPath(), "xmlecr-backup")
                       ' The folder is emptied first so that only this run's files are counted.
                       If Directory.Exists(folder) Then Directory.Delete(folder, True)
                       Directory.CreateDirectory(folder)
                       Answer(DialogResult.OK)
                       BackUp(main, folder)
                       Assert.Contains("Η αντιγραφή ολοκληρώθηκε με επιτυχία.", String.Join("|", Shown))
                       Dim stamp = Today.ToString("dd_MM_yyyy")
                       Assert.Equal({"DNF@" & stamp & ".bak", "DNK@" & stamp & ".bak", "EDOWEB@" & stamp & ".bak"}, Directory.GetFiles(folder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RestoreListsTheBackupsAndPutsTheCheckedOneBack()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       Dim folder = Path.GetFullPath(XMLEcr.My.MySettings.Default.BackupDirectory)
                       ' The backup goes to the configured directory, so the file is deleted in
                       ' Finally. Otherwise a leftover would show up in other runs.
                       Dim bakFile = Path.Combine(folder, "DNF@" & Today.ToString("dd_MM_yyyy") & ".bak")
                       Try
                           Answer(DialogResult.OK)
                           BackUp(main, folder)
                           ' The profile is changed after the backup so that the restore can be
                           ' seen by the name coming back.
                           ExecuteSql("UPDATE PROFILE SET ProfileName = 'Changed' WHERE PROFILE_ID = 1")

                           Dim dlg = XMLEcr.My.MyProject.Forms.frmRestoreDatabases
                           Dim listed As List(Of String) = Nothing
                           WhenShown(dlg, Sub()
                                              Dim t = CType(dlg.gridRestore.DataSource, DataTable)
                                              ' Each listed row is read as its Device and Date.
                                              ' The Date shows the stamp with "/" in place of "_",
                                              ' as checked below.
                                              listed = t.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Device")) & " " & CStr(r("Date"))).ToList()
                                              ' The first row is marked for restore before
                                              ' btnRestore is pressed.
                                              t.Rows(0)("Restore") = True
                                              dlg.btnRestore.PerformClick()
                                              dlg.Close()
                                          End Sub)
                           ' The restore's prompts are answered Cancel, Yes and OK, in that order.
                           Answer(DialogResult.Cancel, DialogResult.Yes, DialogResult.OK)
                           main.btnRestore.PerformClick()
                           Assert.Contains("DNF " & Today.ToString("dd_MM_yyyy").Replace("_", "/"), listed)
                           Assert.True(listed IsNot Nothing, String.Join("|", Shown))
                           ' The same check as the next line, but with the messages shown as the
                           ' failure text.
                           Assert.True("DEFAULT" = Rows("SELECT ProfileName FROM PROFILE WHERE PROFILE_ID = 1").Rows(0)(0), String.Join("|", Shown))
                           Assert.Equal("DEFAULT", Rows("SELECT ProfileName FROM PROFILE WHERE PROFILE_ID = 1").Rows(0)(0))
                       Finally
                           File.Delete(bakFile)
                       End Try
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ProfilesAddedRenamedAndDeletedWithTheirNamesChecked()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       main.NAVBAR.OnLinkClicked(Link(main, main.btnProfileEdit))
                       ' DoEvents lets the profile editor finish opening as an MDI child before it
                       ' is looked up.
                       Application.DoEvents()
                       Dim f = main.MdiChildren.OfType(Of frmProfile).Single()
                       Dim g = f.Grid1.Controls.OfType(Of DataGridView).First()
                       ' A name typed into a row, which is then left for the first row, as the user does.
                       Dim Type = Sub(row As Integer, name As String)
                                      g.CurrentCell = g("ProfileName", row)
                                      g("ProfileName", row).Value = name
                                      g.CurrentCell = g("ProfileName", 0)
                                      Application.DoEvents()
                                  End Sub
                       Dim PressDelete = Sub()
                                             ' GridView1_KeyDown is private, so it is invoked
                                             ' through reflection with GridView1 as sender and a
                                             ' Delete key.
                                             f.GetType().GetMethod("GridView1_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, {f.GridView1, New KeyEventArgs(Keys.Delete)})
                                             Application.DoEvents()
                                         End Sub
                       Dim Delete = Sub(row As Integer)
                                        g.CurrentCell = g("ProfileName", row)
                                        PressDelete()
                                    End Sub
                       ' No replies are given here. The three rejected names below must each
                       ' produce one message, in order.
                       Answer()
                       Type(1, "Shop1")
                       Type(2, "Shop2")
                       ' "default", a repeated "Shop1" and a blank name are each rejected:
                       ' reserved name, existing name and invalid name, checked by a word of each
                       ' message.
                       Type(3, "default")
                       Type(3, "Shop1")
                       Type(3, " ")
                       Assert.Equal(3, Shown.Count)
                       Assert.Contains("δεσμευμένη", Shown(0))
                       Assert.Contains("υπάρχει ήδη", Shown(1))
                       Assert.Contains("έγκυρη ονομασία", Shown(2))
                       Type(3, "Shop3")
                       ' The apostrophe checks that such a name reaches the database intact. The
                       ' status bar caption must then show the new name.
                       Type(2, "Shop2's")
                       Assert.Equal("Shop2's", main.barProfile.Caption)
                       Answer(DialogResult.Yes)
                       Delete(3)
                       ' After row 3 is deleted, three profiles remain in this order.
                       Assert.Equal({"DEFAULT", "Shop1", "Shop2's"}, Rows("SELECT ProfileName FROM PROFILE").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))

                       ' Shop1 is made the active profile, so deleting its row is refused with a
                       ' message and the count stays at 3.
                       main.barProfile.Caption = "Shop1"
                       Answer(DialogResult.Yes)
                       Delete(1)
                       Assert.Contains("είναι ενεργό", Shown.Last())
                       Assert.Equal(3, Rows("SELECT * FROM PROFILE").Rows.Count)
                       ' The active profile among the selected rows, with the focus on another one.
                       g.CurrentCell = g("ProfileName", 2)
                       ' The focus is on row 2 while row 1, the active profile, is also selected.
                       ' The delete must still be refused because the active profile is among the
                       ' selected rows.
                       g.Rows(1).Selected = True
                       Answer(DialogResult.Yes)
                       PressDelete()
                       Assert.Contains("είναι ενεργό", Shown.Last())
                       Assert.Equal(3, Rows("SELECT * FROM PROFILE").Rows.Count)
                       CloseMain(main)
                   End Sub)
    End Sub
End Class

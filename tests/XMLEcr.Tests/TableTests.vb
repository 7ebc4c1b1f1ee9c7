Imports XMLEcr

''' <summary>The tables of a device (frmPLU), statistics, export and print.</summary>
Public Class TableTests

    ''' <summary>
    ''' The main window with the DNF device chosen before, as a user has it: saved, because the
    ''' first start reloads the settings from their file (My.Settings.Upgrade).
    ''' </summary>
    Private Shared Function StartWithDevice() As frmMain
        FreshProgramFolder()
        XMLEcr.My.MySettings.Default.LoadXml = "DNF"
        XMLEcr.My.MySettings.Default.Save()
        Dim main = StartMain()
        ' Greek is set after the start and not saved, so it lasts only for this run until Finish
        ' resets it. The Greek messages asserted below depend on it.
        XMLEcr.My.MySettings.Default.Greek = True
        Return main
    End Function

    ''' <summary>Closes the main window and puts the saved settings back to their defaults.</summary>
    Private Shared Sub Finish(main As frmMain)
        CloseMain(main)
        XMLEcr.My.MySettings.Default.Reset()
        XMLEcr.My.MySettings.Default.Save()
    End Sub

    ''' <summary>Chooses a profile in frmSelectProfile as the user does: the list, then OK.</summary>
    Private Shared Sub ChooseProfile(id As Integer)
        Dim f As New frmSelectProfile
        f.Show()
        f.lkProfile.EditValue = id
        f.btnOk.PerformClick()
        ' DoEvents lets the messages queued by the OK click run before the caller goes on.
        Application.DoEvents()
    End Sub

    ''' <summary>Connects over TCP to the register stand-in through frmConnection.</summary>
    Private Shared Sub Connect()
        Dim c As New frmConnection
        c.Show()
        c.rdVia.SelectedIndex = frmMain.ConnectVia.EthernetTCP
        c.txtIP.Text = "127.0.0.1"
        ' OK is queued for the message the connection shows, before the click that brings it up.
        Answer(DialogResult.OK)
        c.btnConnect.PerformClick()
        Application.DoEvents()
        ' MACHINE_CONNECTED must be True before any download or upload below.
        Assert.True(MACHINE_CONNECTED)
    End Sub

    Private Shared Function Link(main As frmMain, tag As String) As DevExpress.XtraNavBar.NavBarItemLink
        ' First throws if no link has the tag, which fails the test at once.
        Return main.NAVBAR.Groups.SelectMany(Function(g) g.ItemLinks).First(Function(l) CStr(l.Item.Tag) = tag)
    End Function

    Private Shared Function OpenTable(main As frmMain, tag As String) As frmPLU
        main.NAVBAR.OnLinkClicked(Link(main, tag))
        Application.DoEvents()
        ' Tables share frmPLU, so the form is matched by its Tag.
        Return main.MdiChildren.OfType(Of frmPLU).First(Function(f) CStr(f.Tag) = tag)
    End Function

    Private Shared Function Cells(f As Form) As DataGridView
        ' Grid1 is searched through all nested controls; its DataGridView is the grid the tests
        ' drive.
        Return f.Controls.Find("Grid1", True).Cast(Of Control).First().Controls.OfType(Of DataGridView).First()
    End Function

    ''' <summary>Types a value into a cell and leaves the row, as the user does (validation saves it).</summary>
    Private Shared Sub Edit(g As DataGridView, row As Integer, field As String, value As Object)
        g.CurrentCell = g(field, row)
        g(field, row).Value = value
        ' Moving to another row (row 1 from row 0, else row 0) leaves the edited row, so
        ' validation runs and saves it.
        g.CurrentCell = g(field, If(row = 0, 1, 0))
        Application.DoEvents()
    End Sub

    ''' <summary>Picks an item of a look-up cell's list by its caption, as the user does.</summary>
    Private Shared Sub Pick(g As DataGridView, row As Integer, field As String, caption As String)
        g.CurrentCell = g(field, row)
        g.BeginEdit(True)
        Dim c = CType(g.EditingControl, ComboBox)
        ' FindStringExact matches the whole caption; a missing caption gives -1 and selects
        ' nothing.
        c.SelectedIndex = c.FindStringExact(caption)
        g.EndEdit()
    End Sub

    Private Shared Function Rows(table As String, Optional where As String = "") As DataTable
        ' where must begin with a space. The database is the one named by the chosen device,
        ' LoadXml.
        Return GetDataTable("SELECT * FROM " & table & where, XMLEcr.My.MySettings.Default.LoadXml)
    End Function

    ''' <summary>The register's reply to a request, asked over the program's TCP connection.</summary>
    Private Shared Function Register(request As String) As String
        Dim code As Byte
        ' The code returned through code is not checked; only the reply text is used.
        Return frmMain.ethTCP.GetEthernetResponse(request, code)
    End Function

    <Fact>
    Public Sub ItemsOfTheChosenProfileAreShownEditedAndKept()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       Try
                       ' No profile chosen: the code asks for one and opens no table.
                       Answer(DialogResult.OK)
                       main.NAVBAR.OnLinkClicked(Link(main, "PLU"))
                       Application.DoEvents()
                       Assert.Contains("Παρακαλώ επιλέξτε Προφίλ", Shown(0))
                       Assert.Empty(main.MdiChildren)

                       ' This adds a second profile with id 2, which has no items, for the last
                       ' step.
                       ExecuteSql("INSERT INTO PROFILE (ProfileName) VALUES ('SHOP2')")
                       For Each r In {"1, 'TEA'", "2, 'MILK'", "3, 'SUGAR'"}
                           ' Every row stores VatClass 1, shown below as "A 24%".
                           ExecuteSql("INSERT INTO PLU (PROFILE_ID, Code, [Description], Price, Dept, Stock, VatClass, Active, FreePrice, Weighed) VALUES (1, " & r & ", 1, 1, 0, '1', 1, 0, 0)")
                       Next
                       ChooseProfile(1)
                       Dim f = OpenTable(main, "PLU")
                       Dim g = Cells(f)
                       Assert.Equal("Barcode", g.Columns("Barcode").HeaderText)
                       Assert.Equal("VAT", g.Columns("VatClass").HeaderText)
                       Assert.IsType(Of DataGridViewComboBoxColumn)(g.Columns("VatClass"))
                       Assert.Equal("A 24%", g("VatClass", 0).FormattedValue)
                       Assert.IsType(Of DataGridViewCheckBoxColumn)(g.Columns("Active"))
                       ' Barcode's input length 13 comes from the device's field length.
                       Assert.Equal(13, CType(g.Columns("Barcode"), DataGridViewTextBoxColumn).MaxInputLength)
                       Assert.True(g.Columns("Code").ReadOnly)
                       Assert.False(g.Columns("PLU_ID").Visible)
                       ' The count leaves out the new-item row that the grid always shows last.
                       Assert.Equal(3, g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not CType(r.DataBoundItem, DataRowView).IsNew))

                       ' One row changed, one deleted.
                       Edit(g, 1, "Description", "HONEY")
                       ' Choosing "B 13%" stores 2 in row 0, as checked after reopening.
                       Pick(g, 0, "VatClass", "B 13%")
                       ' A list opened and left as it was keeps the cell's item.
                       g.CurrentCell = g("VatClass", 1)
                       g.BeginEdit(True)
                       g.EndEdit()
                       g.CurrentCell = g("Description", 2)
                       g.Focus()
                       Answer(DialogResult.Yes)
                       ' OnKeyDown is protected, so it is called by reflection to deliver Delete
                       ' as the grid's own key. Yes is queued for the delete question first.
                       GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(g, {New KeyEventArgs(Keys.Delete)})
                       Application.DoEvents()
                       ' The grid takes the next key after the question.
                       Assert.True(g.Focused)
                       ' One typed into the new-item row, with the table's defaults in the others.
                       g.CurrentCell = g("Description", g.Rows.Count - 1)
                       g.BeginEdit(True)
                       g.EditingControl.Text = "JAM"
                       g.EndEdit()
                       ' The new row gets "C 6%", stored as 3. Its Active comes from the table's
                       ' default, checked below.
                       Pick(g, g.CurrentCell.RowIndex, "VatClass", "C 6%")
                       g.CurrentCell = g("Description", 0)
                       Application.DoEvents()
                       ' Closing the form is what keeps the edits; the rows are checked only after
                       ' reopening.
                       f.Close()

                       f = OpenTable(main, "PLU")
                       Dim kept = Rows("PLU", " WHERE PROFILE_ID = 1 ORDER BY Code")
                       ' SUGAR was deleted, HONEY replaced MILK, and JAM was added as code 3.
                       Assert.Equal({"TEA", "HONEY", "JAM"}, kept.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Description"))))
                       Assert.Equal(True, kept.Rows(2)("Active"))
                       ' TEA holds 2 from the pick, and HONEY keeps 1 because the list was opened
                       ' and left unchanged.
                       Assert.Equal({2, 1, 3}, kept.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("VatClass"))))
                       Assert.Equal("C 6%", Cells(f)("VatClass", 2).FormattedValue)
                       Assert.Equal(3, Cells(f).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not CType(r.DataBoundItem, DataRowView).IsNew))
                       f.Close()

                       ' Another profile shows its own rows.
                       ChooseProfile(2)
                       f = OpenTable(main, "PLU")
                       ' Rows are filtered by the chosen profile, so profile 2 shows none.
                       Assert.Equal(0, Cells(f).Rows.Cast(Of DataGridViewRow).Count(Function(r) Not CType(r.DataBoundItem, DataRowView).IsNew))
                       Finally
                           Finish(main)
                       End Try
                   End Sub)
    End Sub

    <Fact>
    Public Sub EveryTableDownloadsAndUploadsEditedThenAllRows()
        Using New RegisterStandIn()
            OnUiThread(Sub()
                           Dim main = StartWithDevice()
                       Try
                           Connect()
                           ChooseProfile(1)
                           ' Each tuple holds the table's tag, its register command letter, a text
                           ' field to edit, and the number of records RegisterStandIn holds for
                           ' it.
                           For Each t In {("PLU", "p", "Description", 3), ("DEPARTMENT", "d", "Description", 3), ("CLERK", "k", "ClerkName", 2),
                                          ("CUSTOMERS", "c", "ClientDescription", 2), ("FOOTER", "f", "LineText", 2)}
                               Dim f = OpenTable(main, t.Item1)
                               f.btnDownload.PerformClick()
                               Dim g = Cells(f)
                               Assert.Equal(t.Item4, Rows(t.Item1).Rows.Count)
                               Assert.Equal(t.Item4, g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not CType(r.DataBoundItem, DataRowView).IsNew))
                               ' The price comes back as a decimal, 1.5.
                               If t.Item1 = "PLU" Then Assert.Equal(1.5D, CDec(Rows("PLU").Rows(0)("Price")))

                               Edit(g, 0, t.Item3, "FIRST/ONE'S")
                               Edit(g, 1, t.Item3, "SECOND")
                               ' Index 1 sends only edited rows, so two requests go out.
                               f.rdRowsAffected.SelectedIndex = 1
                               f.btnUpload.PerformClick()
                               ' Sent requests are the debug lines starting with "> ".
                               Dim sent = f.txtDebug.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Where(Function(l) l.StartsWith("> ")).ToList()
                               Assert.Equal(2, sent.Count)
                               ' Each request must end with a tail slash.
                               Assert.EndsWith("/", sent(0))
                               ' Reading record 1 back from the register shows the slash escaped
                               ' to "~". The apostrophe reaches the register unchanged.
                               Assert.Contains("/FIRST~ONE'S/", Register(t.Item2 & "/1/"))
                               Assert.Contains("/SECOND/", Register(t.Item2 & "/2/"))

                               f.rdRowsAffected.SelectedIndex = 0
                               f.btnUpload.PerformClick()
                               ' The count equals the table's rows, not those plus the earlier
                               ' two, so the debug box holds only this upload's lines.
                               Assert.Equal(t.Item4, f.txtDebug.Text.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Count(Function(l) l.StartsWith("> ")))
                               Assert.Equal("SECOND", Rows(t.Item1, " WHERE " & t.Item3 & " = 'SECOND'").Rows(0)(t.Item3))
                               f.btnDownload.PerformClick()
                               ' A download stores the record with "~" turned back into "/". The
                               ' apostrophe is doubled here only to write the SQL literal.
                               Assert.Equal(1, Rows(t.Item1, " WHERE " & t.Item3 & " = 'FIRST/ONE''S'").Rows.Count)
                               f.Close()
                           Next
                           Finally
                               Finish(main)
                           End Try
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub StatisticsAreReadShownAndKept()
        Using New RegisterStandIn()
            OnUiThread(Sub()
                           Dim main = StartWithDevice()
                       Try
                           Connect()
                           main.NAVBAR.OnLinkClicked(Link(main, "STATS"))
                           Application.DoEvents()
                           Dim f = main.MdiChildren.OfType(Of frmStatistics).First()
                           f.btnRead.PerformClick()
                           ' Reading twice must not add rows: the second read leaves the same 3
                           ' records.
                           f.btnRead.PerformClick()
                           Dim kept = Rows("STATS", " ORDER BY AA")
                           Assert.Equal(3, kept.Rows.Count)
                           Assert.Equal("COFFEE", kept.Rows(0)("DESCRIPTION"))
                           ' Each record keeps the address of the register it came from.
                           Assert.Equal("127.0.0.1", kept.Rows(0)("MACHINE"))
                           Assert.Equal(3, Cells(f).Rows.Count)
                           Finally
                               Finish(main)
                           End Try
                       End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub OpenTableExportsToEachFormatAndPrints()
        OnUiThread(Sub()
                       Dim main = StartWithDevice()
                       Try
                       ' With no table open, both export and print only show a message.
                       Answer()
                       main.btnXls.PerformClick()
                       Assert.Contains("Δεν βρέθηκε πληροφορία προς εξαγωγή.", Shown(0))
                       Answer()
                       main.btnPrint.PerformClick()
                       Assert.Contains("Δεν βρέθηκε πληροφορία προς εκτύπωση.", Shown(0))

                       ExecuteSql("INSERT INTO PLU (PROFILE_ID, Code, Barcode, [Description], Price, Dept, Stock, VatClass, Active, FreePrice, Weighed) VALUES (1, 1, '520', 'COFFEE', 1.5, 2, 10, '2', 1, 0, 0)")
                       ChooseProfile(1)
                       Dim f = OpenTable(main, "PLU")
                       For Each b In {main.btnXls, main.btnXlsX, main.btnPdf, main.btnTxt, main.btnCsv, main.btnRtf, main.btnHtml}
                           ' The file name is the form's caption plus the extension written after
                           ' "|" in the button's caption. FileToChoose gives it to the save
                           ' dialog.
                           Dim file = IO.Path.Combine(Application.StartupPath, f.Text & b.Caption.Split("|"c)(1).Trim())
                           IO.File.Delete(file)
                           FileToChoose = file
                           ' No is queued for the question asked after the file is written.
                           Answer(DialogResult.No)
                           b.PerformClick()
                           Dim bytes = IO.File.ReadAllBytes(file)
                           Select Case b.Name
                               Case "btnXls"
                                   ' Both binary formats are checked by their leading bytes: &HD0
                                   ' for xls, "PK" for xlsx (a zip).
                                   Assert.Equal(&HD0, bytes(0))
                               Case "btnXlsX"
                                   Assert.Equal("PK", Text.Encoding.ASCII.GetString(bytes, 0, 2))
                               Case "btnPdf"
                                   Assert.StartsWith("%PDF", Text.Encoding.ASCII.GetString(bytes))
                               Case Else
                                   Assert.Contains("COFFEE", Text.Encoding.UTF8.GetString(bytes))
                                   Assert.Contains("Barcode", Text.Encoding.UTF8.GetString(bytes))
                                   ' Text formats carry the column captions and the shown VAT
                                   ' caption, "B 13%" for the stored 2, not the raw value.
                                   Assert.Contains("B 13%", Text.Encoding.UTF8.GetString(bytes))
                           End Select
                           IO.File.Delete(file)
                       Next
                       Answer()
                       main.btnPrint.PerformClick()
                       ' Print must show exactly one message, holding the open table's rows.
                       Assert.Contains("COFFEE", Shown.Single())
                       Finally
                           Finish(main)
                       End Try
                   End Sub)
    End Sub
End Class

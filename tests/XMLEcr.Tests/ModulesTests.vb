Imports System.IO

''' <summary>
''' The Modules dialog and its activation keys, the labels design screen behind the key,
''' and the labels print. No test makes a key that passes the check.
''' </summary>
Public Class ModulesTests
    ''' <summary>
    ''' Thirty-two hex characters that fail the key check.
    ''' </summary>
    Private Const WrongKey As String = "0123456789ABCDEF0123456789ABCDEF"

    ''' <summary>A fresh program folder with the labels module installed in Modules.</summary>
    Private Shared Sub FreshFolderWithLabeling()
        ' Copies the built Labeling.dll from the repository's stubs folder into the fresh folder's
        ' Modules directory. First() takes the first match found under any build output, and the
        ' copy overwrites an existing file.
        Dim dir = FreshProgramFolder()
        Dim dll = Directory.GetFiles(Path.Combine(RepoRoot(), "stubs", "Labeling", "bin"), "Labeling.dll", SearchOption.AllDirectories).First()
        Directory.CreateDirectory(Path.Combine(dir, "Modules"))
        File.Copy(dll, Path.Combine(dir, "Modules", "Labeling.dll"), True)
    End Sub

    ''' <summary>Modules menu item clicked; body runs while the dialog is open.</summary>
    Private Shared Sub OpenModules(main As XMLEcr.frmMain, body As Action(Of XMLEcr.frmModules))
        ' Uses the default frmModules instance, which the menu item shows. The Shown handler
        ' therefore reaches the same form, and it is removed afterwards so a later opening does
        ' not run this body again.
        Dim frm = XMLEcr.My.MyProject.Forms.frmModules
        Dim handler As EventHandler = Sub() body(frm)
        AddHandler frm.Shown, handler
        main.btnModules.PerformClick()
        RemoveHandler frm.Shown, handler
    End Sub

    Private Shared Function ModuleRow(frm As XMLEcr.frmModules) As DataRow
        ' Single() throws unless exactly one grid row names Labeling.dll.
        Return CType(frm.GridControl1.DataSource, DataTable).Rows.Cast(Of DataRow).Single(Function(r) r("Module") = "Labeling.dll")
    End Function

    <Fact>
    Public Sub ModulesListsLabelingRefusesAWrongKeyAndShowsItAtTheNextOpening()
        OnUiThread(Sub()
                       FreshFolderWithLabeling()
                       Dim main = StartMain()
                       Dim row As DataRow = Nothing
                       ' Two OK answers are queued for the message boxes this opening shows, one
                       ' of them the refusal of the key.
                       Answer(DialogResult.OK, DialogResult.OK)
                       OpenModules(main, Sub(frm)
                                             row = ModuleRow(frm)
                                             ' The user types the key in the cell's button edit and presses its button.
                                             Dim table = frm.GridControl1.Controls.OfType(Of DataGridView).Single()
                                             ' Row 0 is the Labeling row, since it is the only
                                             ' module installed. Starting the edit on the key cell
                                             ' makes the grid host the button editor that the next
                                             ' lines reach.
                                             table.CurrentCell = table.Rows(0).Cells("ActivationKey")
                                             table.BeginEdit(False)
                                             Dim editor = frm.GridControl1.Controls.OfType(Of DevExpress.XtraEditors.ButtonEdit).Single()
                                             editor.Text = WrongKey
                                             editor.Controls.OfType(Of Button).Single().PerformClick()
                                         End Sub)
                       Assert.Equal("Labels designer (stand-in)", row("Description"))
                       ' The serial key is the machine's HDCpuID followed by the hash code of
                       ' "Labeling.dll". The hash is computed in the same process, so both sides
                       ' get the same number.
                       Assert.Equal(XMLEcr.frmMain.HDCpuID & "Labeling.dll".GetHashCode(), row("SerialKey"))
                       Assert.Contains(Shown, Function(s) s.Contains("Labeling.dll δεν είναι έγκυρο"))
                       ' Active is held as the text "False", not as a Boolean.
                       Assert.Equal("False", row("Active"))

                       ' Next opening: a new dialog reads the saved key.
                       XMLEcr.My.MyProject.Forms.frmModules = Nothing
                       ' The settings are reloaded after the default dialog is dropped, so the
                       ' next opening reads the key that was saved, not one still in memory.
                       XMLEcr.My.MySettings.Default.Reload()
                       Answer()
                       OpenModules(main, Sub(frm) row = ModuleRow(frm))
                       Assert.Equal(WrongKey, row("ActivationKey"))
                       Assert.Equal("False", row("Active"))
                       XMLEcr.My.MyProject.Forms.frmModules = Nothing
                       CloseMain(main)
                       XMLEcr.My.MySettings.Default.Reset()
                   End Sub)
    End Sub

    <Fact>
    Public Sub DesignWithoutAValidKeySaysNotActivatedAndHostsNoModule()
        OnUiThread(Sub()
                       FreshFolderWithLabeling()
                       ' The key is set before the window starts, so the design screen sees it
                       ' when it opens.
                       XMLEcr.My.Settings.keyLabelingDll = WrongKey
                       Dim main = StartMain()
                       main.NAVBAR.OnLinkClicked(main.barEtiketes.ItemLinks.First(Function(l) l.Item Is main.btnEtiketes))
                       Application.DoEvents()
                       Dim frm = main.MdiChildren.OfType(Of XMLEcr.frmControls).Single()
                       Assert.True(frm.lblNotActive.Visible)
                       ' The message is taken in the language the Greek setting selects.
                       Assert.Contains(If(XMLEcr.My.Settings.Greek, "Labeling.dll δεν είναι ενεργοποιημένο", "Labeling.dll is not activated"), frm.lblNotActive.Text)
                       Assert.DoesNotContain(frm.Controls.Cast(Of Control), Function(c) c.GetType().FullName = "Labeling.UserControl1")
                       CloseMain(main)
                       XMLEcr.My.MySettings.Default.Reset()
                   End Sub)
    End Sub

    <Fact>
    Public Sub PrintPreviewsTheDevicesCustomersCancelLeavesAndTheLayoutIsRemembered()
        OnUiThread(Sub()
                       FreshFolderWithLabeling()
                       ' The device is saved before StartMain so the print path uses the DNF
                       ' device.
                       XMLEcr.My.Settings.LoadXml = "DNF"
                       XMLEcr.My.Settings.Save()
                       Dim main = StartMain()
                       Answer()
                       For Each c In {({"5201234567890", "Papadopoulos"}), ({"5209876543210", "Nikolaou"})}
                           ' Two customers are inserted. On failure, the assert's message shows
                           ' everything displayed so far.
                           Assert.True(XMLEcr.Helper.InsertRecords("", "CUSTOMERS", New List(Of XMLEcr.MyDataSet) From {
                               New XMLEcr.MyDataSet With {.Name = "ClientCode", .Value = c(0), .Types = XMLEcr.frmPLU.Types.STRING},
                               New XMLEcr.MyDataSet With {.Name = "ClientDescription", .Value = c(1), .Types = XMLEcr.frmPLU.Types.STRING}}), String.Join("|", Shown))
                       Next
                       Dim print = main.barEtiketes.ItemLinks.First(Function(l) l.Item Is main.btnEtiketesPreview)
                       Dim layout = Path.Combine(Application.StartupPath, "labels.repx")
                       ' A minimal layout file is enough for the file-open step.
                       File.WriteAllText(layout, "<XtraReportsLayoutSerializer />")

                       ' When the first box shown is answered Cancel, nothing else is shown and no
                       ' layout is remembered.
                       Answer(DialogResult.Cancel)
                       main.NAVBAR.OnLinkClicked(print)
                       Assert.Equal(1, Shown.Count)
                       Assert.Equal("", XMLEcr.My.Settings.LastRepx)

                       ' With the file name set and answered OK, the second box shown, answered
                       ' Cancel, holds both customers' codes and names.
                       main.FileOpen.FileName = layout
                       Answer(DialogResult.OK, DialogResult.Cancel)
                       main.NAVBAR.OnLinkClicked(print)
                       Assert.Equal(2, Shown.Count)
                       For Each s In {"5201234567890", "Papadopoulos", "5209876543210", "Nikolaou"}
                           Assert.Contains(s, Shown(1))
                       Next
                       ' Reload reads the saved settings, so LastRepx shows that the layout path
                       ' was saved, not just held in memory.
                       XMLEcr.My.MySettings.Default.Reload()
                       Assert.Equal(layout, XMLEcr.My.Settings.LastRepx)
                       File.Delete(layout)
                       CloseMain(main)
                       XMLEcr.My.MySettings.Default.Reset()
                   End Sub)
    End Sub

    ''' <summary>frmModules' key rule: an empty or wrong key is refused.</summary>
    <Fact>
    Public Sub KeyRulesRefuseAnEmptyOrWrongKey()
        OnUiThread(Sub()
                       Using frm As New XMLEcr.frmModules
                           ' The serial is "4021" followed by the module's hash code. Both the
                           ' empty key and WrongKey are refused against it.
                           Dim serial = "4021" & "Labeling.dll".GetHashCode()
                           Assert.False(frm.IsActiveKey(serial, ""))
                           Assert.False(frm.IsActiveKey(serial, WrongKey))
                       End Using
                   End Sub)
    End Sub
End Class

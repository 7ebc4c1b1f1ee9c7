Imports XMLEcr

''' <summary>The main window's own jobs, run from the window as the program makes it.</summary>
Public Class MainWindowTests
    ''' <summary>Saves the settings, drops what is in memory and makes the main window anew.</summary>
    Private Shared Function Restart(main As frmMain) As frmMain
        ' Closing the window first is needed. Reload then rereads the settings that were saved and
        ' drops unsaved changes held in memory. Clearing the default frmMain makes StartMain build
        ' a new window instead of returning the closed one.
        CloseMain(main)
        XMLEcr.My.MySettings.Default.Reload()
        XMLEcr.My.MyProject.Forms.frmMain = Nothing
        Return StartMain()
    End Function

    <Fact>
    Public Sub MainWindowOpensWithMenusNavGroupsAndStatusBar()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       Dim main = StartMain()
                       ' The order counts: menu captions and navigation group names are compared
                       ' in sequence.
                       Assert.Equal({"Αρχείο", "Συσκευή", "Modules", "Βοήθεια"}, main.MainMenuStrip.Items.Cast(Of ToolStripItem).Select(Function(i) i.Text))
                       Assert.Equal({"barProfile", "barXML", "barEtiketes"}, main.NAVBAR.Groups.Select(Function(g) g.Name))
                       Assert.Contains(main.Controls.OfType(Of StatusStrip).Single.Items.Cast(Of ToolStripItem), Function(i) i.Text.StartsWith("Language"))
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ExitAsksFirst_NoKeepsTheWindow_YesClosesIt()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       Dim main = StartMain()
                       ' The exit question is answered No. DoEvents lets any pending close run
                       ' before the window is checked.
                       Answer(DialogResult.No)
                       main.btnExit.PerformClick()
                       Application.DoEvents()
                       Assert.Contains("Θέλετε να κλείσετε την εφαρμογή;", String.Join(" | ", Shown))
                       Assert.True(main.Visible)
                       ' Answered Yes, the same button closes and disposes the window.
                       Answer(DialogResult.Yes)
                       main.btnExit.PerformClick()
                       Application.DoEvents()
                       Assert.True(main.IsDisposed)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutShowsTheVersionLine()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       Dim main = StartMain()
                       Answer(DialogResult.OK)
                       main.btnAbout.PerformClick()
                       ' The About box text contains the window title. The title carries a version
                       ' such as V1.2.
                       Assert.Contains(main.Text, String.Join(" | ", Shown))
                       Assert.Matches("V\d+\.\d+", main.Text)
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheSkinSavedInSettingsIsInForceAfterARestart()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       Dim main = StartMain()
                       ' The settings form is the default instance, so this reads the same form
                       ' the button opened.
                       main.btnSettings.PerformClick()
                       Dim settings = XMLEcr.My.MyProject.Forms.frmSettings
                       settings.cmbThemes.EditValue = "Caramel"
                       settings.btnSave.PerformClick()
                       ' The skin is switched away after saving, so Caramel after the restart must
                       ' come from the saved settings.
                       DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle("Black")
                       main = Restart(main)
                       Assert.Equal("Caramel", DevExpress.LookAndFeel.UserLookAndFeel.Default.SkinName)
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub EnglishIsSavedAndTheCaptionsAreEnglishAfterARestart()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       Dim main = StartMain()
                       Answer(DialogResult.OK)
                       ' The status strip must hold exactly one drop-down button, the language
                       ' one, and it must hold exactly one EN item.
                       Dim language = main.Controls.OfType(Of StatusStrip).Single.Items.OfType(Of ToolStripDropDownButton).Single
                       language.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = "EN").PerformClick()
                       Assert.Contains("Please restart the application", String.Join(" | ", Shown))
                       main = Restart(main)
                       Assert.Equal("File", main.btnFile.Caption)
                       Assert.Equal("Customer tags", main.barEtiketes.Caption)
                       CloseMain(main)
                   End Sub)
    End Sub

    <Fact>
    Public Sub TheManualIsHandedToTheSystemOrSaidToBeMissing()
        OnUiThread(Sub()
                       FreshProgramFolder()
                       ' The manual is looked for in the program's start folder. It is deleted
                       ' first so that the first press finds no file.
                       Dim manual = IO.Path.Combine(Application.StartupPath, "manual.pdf")
                       IO.File.Delete(manual)
                       Dim main = StartMain()
                       main.btnManual.PerformClick()
                       Assert.Contains("Το αρχείο του εγχειριδίου χρήσης δεν βρέθηκε", String.Join(" | ", Shown))
                       ' A minimal PDF header is enough for the file to exist and be handed on.
                       ' The file is deleted at the end so later tests find no manual.
                       IO.File.WriteAllText(manual, "%PDF-1.4")
                       Answer()
                       main.btnManual.PerformClick()
                       Assert.DoesNotContain(Shown, Function(s) s.Contains("δεν βρέθηκε"))
                       IO.File.Delete(manual)
                       CloseMain(main)
                   End Sub)
    End Sub
End Class

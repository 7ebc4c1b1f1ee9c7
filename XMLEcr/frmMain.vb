''' <summary>
''' Main MDI window of a desktop tool that registers devices from XML description files, keeps one
''' local Access database per device, and opens child forms for editing, exporting and printing
''' device data. Load runs in a fixed order: upgrade settings, apply country rules, list the .mdb
''' files, localize captions, turn underscore-prefixed XML files into databases, then load the saved
''' device XML and build navigation groups from it. The captions of barXML and barProfile double as
''' state: the generic localized text means nothing is selected, anything else is the chosen name.
''' Export and print work on the active MDI child's grid named Grid1, and shared fields carry
''' connection and device flags for other forms.
''' </summary>
Public Class frmMain
    Public Debug As Boolean = False
    ''' <summary>
    ''' Double-quote character placed around button captions quoted inside message texts.
    ''' </summary>
    Dim Quotes As Char = """"c
    ''' <summary>
    ''' Used as the first part of the default file name suggested by ShowSaveFileDialog.
    ''' </summary>
    Public Profile As String = ""

    Public Enum ConnectVia
        SerialPort
        EthernetTCP
        EthernetUDP
        EthernetTCPCloud
    End Enum

    ''' <summary>
    ''' Shared, so every form in the application sees the same Ethernet and UDP instances.
    ''' </summary>
    Public Shared ethTCP As New Ethernet
    Public Shared ethUDP As New UDP_Protocol

    Public Shared CV As ConnectVia
    ''' <summary>
    ''' Defaults to Greece; frmMain_Load checks it for Poland to switch the code page and hide
    ''' device-specific commands.
    ''' </summary>
    Public COUNTRY As _Country = _Country.Greece

    Public Shared T23Fix As Boolean = False
    Public Shared HDCpuID As String = ""
    Public Shared IsNewFirmware As Boolean = False
    ''' <summary>
    ''' Chooses between frmEftPos and frmEftPosNEW when the EFT POS button is clicked.
    ''' </summary>
    Public Shared IsOldDevice As Boolean = False
    Public Shared IsRestaurant As Boolean = False
    Public Shared IsServiceEnabled As Boolean = False
    ''' <summary>
    ''' Code page number, 1253 by default and set to 1250 for Poland in frmMain_Load; the CSV export
    ''' passes its own literal code page, so it does not read this field.
    ''' </summary>
    Public Shared ENCODING As Integer = 1253

    Public Enum _Country
        Greece
        Poland
    End Enum

    Public Property DEALER_SESSION_ID As String = ""
    ''' <summary>
    ''' Holds the names, without extension, of the .mdb files in the DB folder; FillServerDatabases
    ''' replaces the list on each call.
    ''' </summary>
    Public ServerDatabases As New List(Of String)

    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DevExpress.UserSkins.BonusSkins.Register()
        DevExpress.Skins.SkinManager.EnableFormSkins()
        ' Bonus skins are registered first so that a saved skin name from that set can be applied
        ' here.
        DevExpress.LookAndFeel.UserLookAndFeel.Default.SetSkinStyle(My.Settings.txtSkin)
        Application.EnableVisualStyles()
    End Sub

    Private Sub frmMain_Activated(sender As Object, e As EventArgs) Handles Me.Activated
        ' Runs on every activation, so port or rate changes made in a dialog show as soon as focus
        ' returns to this window.
        btnComPort.Caption = String.Format("Port: {0} Rate: {1}", COMPORT, BAUD_RATE)
    End Sub

    Private Sub frmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Button2 (No) is the default, so pressing Enter keeps the application open; only Yes
        ' leaves Cancel False.
        Select Case XtraMessageBox.Show(IIf(My.Settings.Greek, "Θέλετε να κλείσετε την εφαρμογή;", "Exit application?"), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            Case Windows.Forms.DialogResult.Yes
                e.Cancel = False
            Case Windows.Forms.DialogResult.No
                e.Cancel = True
        End Select
    End Sub

    Private Sub frmMain_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Upgrade pulls in settings stored by an earlier install of the application; the flag is
        ' then cleared and saved so this happens only once.
        If My.Settings.UPGRADE_SETTINGS = True Then
            My.Settings.Upgrade()
            My.Settings.UPGRADE_SETTINGS = False
            My.Settings.Save()
        End If
        ' Poland switches to code page 1250, hides commands that do not apply there and marks the
        ' title with [P].
        If (COUNTRY = _Country.Poland) Then
            ENCODING = 1250

            btnModules.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            btnSyncGGPS.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            btnSyncClock.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            btnUploadSFiles.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            chk737.Visibility = DevExpress.XtraBars.BarItemVisibility.Never


            Me.Text = Me.Text & " [P]"
        End If

        ' Hidden by default; ActivateWebpagesVisibility shows it again only for specific device
        ' names.
        btnActivateWebPages.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

        ' Also creates the DB folder when it is missing.
        FillServerDatabases()

        ' The literal date is written to match the culture's field order: a pattern such as
        ' M/d/yyyy starts with "m" and parses "12/31/2040", while d/M/yyyy parses "31/12/2040";
        ' both give 31 December 2040.
        If System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern.ToLower.StartsWith("m") Then
            'English
            MaxDate = Date.Parse("12/31/2040", Globalization.CultureInfo.CurrentCulture)
        Else
            'Greek
            MaxDate = Date.Parse("31/12/2040", Globalization.CultureInfo.CurrentCulture)
        End If

        ' SetLanguage resets barXML's caption to the generic Device text, so it must run before
        ' the device name is written below, and ActivateWebpagesVisibility must run after.
        SetLanguage()

        ' Underscore-prefixed XML files are processed here, before the saved device file is
        ' loaded.
        If Debug = True Then
            BackCreateDatabases()
        Else
            If My.Settings.UpgradeSettings = False Then
                BackCreateDatabases()
            Else
                BackCreateDatabases()
            End If
        End If

        ' Only when the saved device file exists is it loaded with its navigation items; the file
        ' is then parsed again to read the device name.
        If System.IO.File.Exists(String.Format("{0}\XML\{1}.xml", Application.StartupPath, My.Settings.LoadXml)) Then
            LoadTHEXML(True, My.Settings.LoadXml)
            Dim xDoc As XElement
            xDoc = XElement.Load(String.Format("{0}\XML\{1}.xml", Application.StartupPath, My.Settings.LoadXml))
            ' Takes the values of the children of every DeviceInfo element; First is the first
            ' child of the first DeviceInfo and throws InvalidOperationException if there is none,
            ' which nothing here catches.
            Dim query = From c In xDoc.Descendants("DeviceInfo").Elements Select c.Value
            Dim name As String = query.First
            barXML.Caption = name
        End If
        ' NavBarControl1_LinkClicked maps the tag PROFILE to a new frmProfile child.
        btnProfileEdit.Tag = "PROFILE"

        ActivateWebpagesVisibility()

        ' Created up front so that Directory.EnumerateFiles in frmMain_Shown does not throw
        ' DirectoryNotFoundException.
        If Not IO.Directory.Exists(Helper.ModulesDir) Then
            IO.Directory.CreateDirectory(Helper.ModulesDir)
        End If

        ' Shows the customer-tags group only when the labeling module file is present.
        LABELING_DLL()


    End Sub
    ''' <summary>
    ''' Runs after Load has created the modules folder, and tries every file in it as an assembly;
    ''' each failure is reported and the loop goes on to the next file.
    ''' </summary>
    Private Sub frmMain_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        For Each file In IO.Directory.EnumerateFiles(Helper.ModulesDir)
            Try
                ' Read modules
                Dim fInfo As New IO.FileInfo(file)
                Dim Asfm = System.Reflection.Assembly.LoadFrom(fInfo.FullName)
                ' Assembly.GetType returns Nothing when the type is absent, and CreateInstance
                ' then throws, which lands in the Catch below; a file that is not an assembly
                ' fails at LoadFrom the same way.
                Dim tControl = Asfm.GetType("Labeling.UserControl1")
                Dim ctrl As Object = Activator.CreateInstance(tControl)


                ' CStr gives the name's hash code as decimal text, so a negative hash puts a minus
                ' sign right after the HDCpuID part.
                Dim GENERATED_ID As String = HDCpuID & CStr(fInfo.Name.GetHashCode)

            Catch ex As Exception
                XtraMessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End Try
        Next
    End Sub

    Private Sub LABELING_DLL()
        ' Only the presence of this file is checked; the file is not loaded here.
        Dim _DLL_FILE = Helper.ModulesDir & "\Labeling.dll"
        If IO.File.Exists(_DLL_FILE) Then
            barEtiketes.Visible = True
        Else
            barEtiketes.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Resets to hidden first so that switching to a device not on the list hides the button again;
    ''' the caption must match one of four names exactly, case included.
    ''' </summary>
    Public Sub ActivateWebpagesVisibility()
        btnActivateWebPages.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        If barXML.Caption = "LANRERO EDO WEB" Then btnActivateWebPages.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        If barXML.Caption = "LANRERO MERCATO NET" Then btnActivateWebPages.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        If barXML.Caption = "LANRERO ELIO WEB" Then btnActivateWebPages.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        If barXML.Caption = "LANRERO El Toro" Then btnActivateWebPages.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
    End Sub

    Private Sub SetLanguage()
        ' Receives the same boolean that picks every caption below between Greek and English.
        btnLanguage.EditValue = My.Settings.Greek

        btnFile.Caption = If(My.Settings.Greek, "Αρχείο", "File")
        btnDevice.Caption = If(My.Settings.Greek, "Συσκευή", "Device")
        btnHelp.Caption = If(My.Settings.Greek, "Βοήθεια", "Help")
        btnAbout.Caption = If(My.Settings.Greek, "Σχετικά...", "About...")
        ' The manual is offered only in Greek mode; btnHelp_ItemClick opens manual.pdf from the
        ' startup folder.
        btnManual.Visibility = If(My.Settings.Greek, DevExpress.XtraBars.BarItemVisibility.Always, DevExpress.XtraBars.BarItemVisibility.Never)


        btnSettings.Caption = If(My.Settings.Greek, "Ρυθμίσεις", "Settings")
        btnImportFromFile.Caption = If(My.Settings.Greek, "Εισαγωγή", "Import")
        btnImportComma.Caption = If(My.Settings.Greek, "Αρχείο οριοθετημένο με κόμμα | .csv", "Comma separated file | .csv")

        btnExport.Caption = If(My.Settings.Greek, "Εξαγωγή", "Export")
        btnPrint.Caption = If(My.Settings.Greek, "Εκτύπωση...", "Print...")
        btnExit.Caption = If(My.Settings.Greek, "Έξοδος", "Exit")
        btnCheckComPort.Caption = If(My.Settings.Greek, "Έλεγχος επικοινωνίας", "Check connection")

        btnTxt.Caption = If(My.Settings.Greek, "Απλό κείμενο | .txt", "Simple text | .txt")
        btnRtf.Caption = If(My.Settings.Greek, "Εμπλουτισμένο κείμενο | .rtf", "Rich text | .rtf")
        btnCsv.Caption = If(My.Settings.Greek, "Κείμενο οριοθετημένο με κόμμα | .csv", "Comma separated file | .csv")

        btnHtml.Caption = If(My.Settings.Greek, "Ιστοσελίδα | .html", "Webpage | .html")

        ' Other handlers test for this exact generic text (either language) to detect that no
        ' profile has been chosen yet.
        barProfile.Caption = If(My.Settings.Greek, "Προφίλ", "Profile")
        btnProfileSelect.Caption = If(My.Settings.Greek, "Επιλογή προφίλ", "Select profile")
        btnProfileEdit.Caption = If(My.Settings.Greek, "Προσθήκη - Επεξεργασία", "Add - edit")

        ' Handlers that need a device compare against this generic text, so a caption still equal
        ' to it means no device is loaded.
        barXML.Caption = If(My.Settings.Greek, "Συσκευή", "Device")
        btnXmlLoad.Caption = If(My.Settings.Greek, "Επιλογή συσκευής", "Select device")
        btnCreateDatabase.Caption = If(My.Settings.Greek, "Προσθήκη συσκευής", "Add device")

        btnDatabase.Caption = If(My.Settings.Greek, "Βάση δεδομένων", "Database")
        btnExecuteSql.Caption = If(My.Settings.Greek, "Εκτέλεση script | .sql", "Execute sql script | .sql")

        barEtiketes.Caption = If(My.Settings.Greek, "Ετικέτες Πελατών", "Customer tags")
        btnEtiketes.Caption = If(My.Settings.Greek, "Σχεδίαση", "Design")
        btnEtiketesPreview.Caption = If(My.Settings.Greek, "Εκτύπωση", "Print")

        btnProgramKeyboard.Caption = If(My.Settings.Greek, "Προγραμματισμός πληκτρολογίου", "Program Keyboard")
        btnSendCommand.Caption = If(My.Settings.Greek, "Αποστολή εντολής", "Send Command")
    End Sub

    ''' <summary>
    ''' Every XML file whose name starts with "_" is turned into a ToSql object; on success it is
    ''' renamed without the underscore, e.g. "_Shop.xml" becomes "Shop.xml". CountCreated goes up
    ''' for every such file, success or not, and settings are upgraded only when every XML file in
    ''' the folder was underscore-prefixed and there was at least one: with "_A.xml" and "B.xml" the
    ''' count is 1 of 2, so nothing is upgraded.
    ''' </summary>
    Private Shared Sub BackCreateDatabases()
        Dim CountCreated As Integer = 0
        ' GetFiles throws when the XML folder under the startup path does not exist.
        Dim files() As String = IO.Directory.GetFiles(Application.StartupPath & "\XML\", "*.xml")
        For I As Integer = 0 To files.Count - 1
            Dim FInfo As New IO.FileInfo(files(I))
            If FInfo.Name.StartsWith("_") Then
                Dim T As New ToSql(XElement.Load(FInfo.FullName))
                If T.CreatedSuccesfully Then
                    ' File.Move throws when the target already exists, so an existing unprefixed
                    ' copy is deleted first and replaced by the new one.
                    If IO.File.Exists(FInfo.DirectoryName & "\" & FInfo.Name.Remove(0, 1)) And IO.File.Exists(FInfo.DirectoryName & "\" & FInfo.Name) Then
                        IO.File.Delete(FInfo.DirectoryName & "\" & FInfo.Name.Remove(0, 1))
                        IO.File.Move(FInfo.FullName, String.Format("{0}\{1}", FInfo.DirectoryName, FInfo.Name.Remove(0, 1)))
                    Else
                        IO.File.Move(FInfo.FullName, String.Format("{0}\{1}", FInfo.DirectoryName, FInfo.Name.Remove(0, 1)))
                    End If

                    CountCreated = CountCreated + 1
                Else
                    CountCreated = CountCreated + 1
                End If
            End If
        Next

        ' Both conditions are needed: with an empty folder the count and the file total are both
        ' 0.
        If CountCreated = files.Count And files.Count <> 0 Then
            With My.Settings
                .Upgrade()
                .UpgradeSettings = False
                .Save()
            End With
        End If
    End Sub

    ''' <summary>
    ''' Sets the module-level MAINXML to the parsed device file and, when asked, builds the
    ''' navigation groups from it; a load or parse error clears barXML's caption and shows the error
    ''' description.
    ''' </summary>
    Public Sub LoadTHEXML(ByVal AddItemsInNavBar As Boolean, ByVal XmlFile As String)
        Try
            MAINXML = XElement.Load(String.Format("{0}\XML\{1}.xml", Application.StartupPath, XmlFile))

            If AddItemsInNavBar Then
                AddItemsInGroup(MAINXML)
            End If
        Catch ex As Exception
            barXML.Caption = ""
            XtraMessageBox.Show(Err.Description, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Adds one navigation group per top-level element with group="db", captioned by its c
    ''' attribute, with one item per child tagged by the child's element name; a FOOTER child is
    ''' followed by an extra Icons item. A Statistics group is added when any Group element has
    ''' group="Stats". BeginUpdate and EndUpdate batch the repaints.
    ''' </summary>
    Private Sub AddItemsInGroup(ByVal Xe As XElement)
        ' A missing group attribute converts to Nothing and simply does not match "db", but a
        ' matching element without a c attribute throws on .Value.
        Dim query = From element In Xe.Elements Where element.Attribute("group") = "db" Select New With {Key .caption = element.Attribute("c").Value, element.Name.LocalName}

        With NAVBAR
            .BeginUpdate()
            'Tags
            ' KEYBOARD - DEVICE KEYBOARD FORM
            ' ICONS - DEVICE ICONS FORM
            ' PROFILE - PROFILE FORM
            ' STATS - STATS FORM
            'Adding the link items to the group(s)
            Dim grp As DevExpress.XtraNavBar.NavBarGroup = Nothing
            Dim itemLinked As New DevExpress.XtraNavBar.NavBarItem

            For Each db In query

                Dim caption As String = db.caption

                grp = New DevExpress.XtraNavBar.NavBarGroup(caption)
                NAVBAR.Groups.Add(grp)

                ' Children are matched by their parent's caption, so two db elements with the same
                ' c attribute each produce a group that holds the children of both.
                Dim Q2 = From element In Xe.Elements.Elements Where element.Parent.Attribute("c") = caption And element.Parent.Attribute("group") = "db" Select New With {Key .caption = element.Attribute("c").Value, element.Name.LocalName}
                For Each i2 In Q2

                    ' The element name becomes the tag: names such as KEYBOARD or STATS open their
                    ' own forms in NavBarControl1_LinkClicked, and any other name falls to its
                    ' Case Else and opens frmPLU.
                    grp.ItemLinks.Add(New DevExpress.XtraNavBar.NavBarItem(i2.caption) With {.Tag = i2.LocalName})
                    If i2.LocalName = "FOOTER" Then
                        itemLinked = New DevExpress.XtraNavBar.NavBarItem(IIf(My.Settings.Greek, "Εικονίδια", "Icons")) With {.Tag = "ICONS"}
                        grp.ItemLinks.Add(itemLinked)
                    End If
                Next
            Next

            ' A Group element without a group attribute makes .Value throw NullReferenceException
            ' here.
            Dim query2 = From c In Xe.Descendants("Group") Where c.Attribute("group").Value = "Stats" Select c
            Dim count As Integer = query2.Count

            If count > 0 Then
                grp = New DevExpress.XtraNavBar.NavBarGroup(IIf(My.Settings.Greek, "Στατιστικά", "Statistics"))
                NAVBAR.Groups.Add(grp)
                itemLinked = New DevExpress.XtraNavBar.NavBarItem(IIf(My.Settings.Greek, "Εμφάνιση - Ενημέρωση", "Preview - update")) With {.Tag = "STATS"}
                grp.ItemLinks.Add(itemLinked)
            End If
            .EndUpdate()

            ' Each call adds another subscription; RemoveGroups removes one, so calling it before
            ' every reload keeps link clicks from being handled more than once.
            AddHandler NAVBAR.LinkClicked, AddressOf NavBarControl1_LinkClicked

        End With
    End Sub

    ''' <summary>
    ''' Routes a clicked item by its tag to a new MDI child. Untagged items do nothing. Every other
    ''' tag needs a profile: if barProfile still shows the generic text, the user is asked to pick
    ''' one when any exists, or told how to create one.
    ''' </summary>
    Private Sub NavBarControl1_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs)
        If e.Link.Item.Tag Is Nothing Then Exit Sub
        Select Case e.Link.Item.Tag
            Case "KEYBOARD"
                AddMdiChild(e.Link.Caption, New frmKeyboard, e.Link.Item.Tag)
            Case "ICONS"
                AddMdiChild(e.Link.Caption, New frmImages, e.Link.Item.Tag)
            Case "PROFILE"
                AddMdiChild(e.Link.Caption, New frmProfile, e.Link.Item.Tag)
            Case "STATS"
                AddMdiChild(e.Link.Caption, New frmStatistics, e.Link.Item.Tag)
            Case Else
                ' The generic caption in either language means no profile has been selected yet.
                If barProfile.Caption = "Προφίλ" OrElse barProfile.Caption = "Profile" Then
                    Dim PreviousCaption As String = barProfile.Caption
                    If AtLeastOneProfileExists(My.Settings.LoadXml, "PROFILE") Then
                        XtraMessageBox.Show(IIf(My.Settings.Greek, "Παρακαλώ επιλέξτε Προφίλ", "Please choose a profile"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

                        frmSelectProfile.ShowDialog()
                        ' A cancelled selection leaves the caption unchanged, so frmPLU opens only
                        ' after a profile was actually picked.
                        If PreviousCaption <> barProfile.Caption Then
                            AddMdiChild(e.Link.Caption, New frmPLU, e.Link.Item.Tag)
                        End If
                    Else
                        Dim msg As String = IIf(My.Settings.Greek, String.Format("Παρακαλώ επιλέξτε {0}Προφίλ{0} > {0}{1}{0}{2}για να δημιουργήσετε ένα νέο Προφίλ.", Quotes, btnProfileEdit.Caption, vbNewLine), String.Format("Please choose {0}Profile{0} > {0}{1}{0}{2}to create a new profile.", Quotes, btnProfileEdit.Caption, vbNewLine))
                        XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    AddMdiChild(e.Link.Caption, New frmPLU, e.Link.Item.Tag)
                End If
        End Select
    End Sub

    Private Sub btnExit_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExit.ItemClick
        Me.Close()
    End Sub

    Private Sub btnXmlLoad_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles btnXmlLoad.LinkClicked
        Dim b As DevExpress.XtraNavBar.NavBarItem = CType(sender, DevExpress.XtraNavBar.NavBarItem)
        ' The default instance of frmSelectDevice takes its title from the clicked link.
        With frmSelectDevice
            .Text = b.Caption
            .ShowDialog()
        End With
    End Sub

    Private Sub navProfileSelect_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles btnProfileSelect.LinkClicked
        ' Profiles are looked up in the saved device file, so without that file the user is sent
        ' to device selection first.
        If IO.File.Exists(String.Format("{0}\XML\{1}.xml", Application.StartupPath, My.Settings.LoadXml)) Then
            If AtLeastOneProfileExists(My.Settings.LoadXml, "PROFILE") Then
                frmSelectProfile.ShowDialog()
            Else
                Dim msg As String = IIf(My.Settings.Greek, String.Format("Παρακαλώ επιλέξτε {0}Προφίλ{0} > {0}{1}{0}{2}για να δημιουργήσετε ένα νέο Προφίλ.", Quotes, btnProfileEdit.Caption, vbNewLine), String.Format("Please choose {0}Profile{0} > {0}{1}{0}{2}to create a new Profile.", Quotes, btnProfileEdit.Caption, vbNewLine))
                XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Else
            Dim msg As String = IIf(My.Settings.Greek, String.Format("Παρακαλώ επιλέξτε πρώτα τη συσκευή και επαναλάβετε{0}τη διαδικασία επιλογής του Προφίλ.", vbNewLine), String.Format("Please choose first a device and repeat{0}the process of selecting a profile.", vbNewLine))
            XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            frmSelectDevice.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The chosen XML file's DeviceInfo lines are shown for confirmation; after a successful ToSql
    ''' build the file is copied into the XML folder, MAINXML is set to it, and the user may go
    ''' straight to device selection with the new name filled in.
    ''' </summary>
    Private Sub btnCreateDatabase_LinkClicked(ByVal sender As System.Object, ByVal e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles btnCreateDatabase.LinkClicked

        FileOpen.FileName = ""
        FileOpen.Filter = "Xml files (*.xml)|*.xml|All files (*.*)|*.*"
        FileOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Dim rslt As DialogResult = FileOpen.ShowDialog()
        If rslt = Windows.Forms.DialogResult.OK Then
            Dim DeviceName As String = ExtractInfo(FileOpen.FileName, "DeviceInfo")
            Dim msg As String = ""
            If My.Settings.Greek Then
                msg = String.Format("Το αρχείο {0} περιέχει πληροφορίες για την ακόλουθη συσκευή.{1}{1}{2}{1}Θέλετε να δημιουργήσετε τη βάση δεδομένων;", FileOpen.SafeFileName, vbNewLine, DeviceName)
            Else
                msg = String.Format("The file {0} contains information for the following device.{1}{1}{2}{1}Whould you like to create the database?", FileOpen.SafeFileName, vbNewLine, DeviceName)
            End If

            Select Case XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                Case Windows.Forms.DialogResult.Yes
                    Dim T As New ToSql(XElement.Load(FileOpen.FileName))
                    If T.CreatedSuccesfully Then
                        ' A file with the same name already in the XML folder (the same device
                        ' added again) is replaced.
                        IO.File.Copy(FileOpen.FileName, String.Format("{0}\XML\{1}", Application.StartupPath, FileOpen.SafeFileName), True)
                        MAINXML = XElement.Load(FileOpen.FileName)

                        If My.Settings.Greek Then
                            msg = String.Format("Η διαδικασία δημιουργίας της βάσης ολοκληρώθηκε με επιτυχία.{0}Θέλετε να χρησιμοποιήσετε τη νέα συσκευή τώρα;", vbNewLine)
                        Else
                            msg = String.Format("The database was created successfully.{0}Would you like to use the new device now?", vbNewLine)
                        End If

                        Select Case XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                            Case Windows.Forms.DialogResult.Yes
                                With frmSelectDevice
                                    ' Strips the extension to get the device name: "Shop.xml"
                                    ' gives extension "xml" and then "Shop"; Replace removes every
                                    ' ".xml" occurrence, so "a.xml.xml" gives "a".
                                    .rdSelect.Text = FileOpen.SafeFileName.Replace("." & GetExtension(FileOpen.SafeFileName), "")
                                    .ShowDialog()
                                End With
                            Case Windows.Forms.DialogResult.No
                                If My.Settings.Greek Then
                                    msg = XtraMessageBox.Show(String.Format("Για να χρησιμοποιήσετε τη νέα συσκευή, παρακαλώ επιλέξτε {0}{1}{0}", Quotes, btnXmlLoad.Caption), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Else
                                    msg = XtraMessageBox.Show(String.Format("To use the new device, please choose {0}{1}{0}", Quotes, btnXmlLoad.Caption), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                        End Select
                    End If
                Case Windows.Forms.DialogResult.No
                    Exit Sub
            End Select
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns the text after the last dot: "a.b.xml" gives "xml", and a name with no dot comes
    ''' back whole.
    ''' </summary>
    Private Shared Function GetExtension(ByVal FileName As String) As String
        Dim parts() As String = FileName.Split(CChar("."))
        Return parts.Last.ToString
    End Function

    ''' <summary>
    ''' Walks backwards so that RemoveAt does not shift groups that are still to be visited; the
    ''' three groups with these names are kept and every other group is removed.
    ''' </summary>
    Public Sub RemoveGroups(ByVal NavControl As DevExpress.XtraNavBar.NavBarControl)
        Dim counter As Integer = NavControl.Groups.Count - 1
        For I As Integer = counter To 0 Step -1
            Select Case NavControl.Groups(I).Name
                Case "barProfile", "barXML", "barEtiketes"
                Case Else
                    NavControl.Groups.RemoveAt(I)
            End Select
        Next
        ' Pairs with the AddHandler in AddItemsInGroup, so groups built afterwards get exactly one
        ' click subscription.
        RemoveHandler NAVBAR.LinkClicked, AddressOf NavBarControl1_LinkClicked
    End Sub

    ''' <summary>
    ''' Looks among top-level elements with group="load" for one named DeviceInfo and returns its
    ''' children as text; the result is empty when none matches.
    ''' </summary>
    Private Shared Function ExtractInfo(ByVal FileName As String, ByVal DeviceInfo As String) As String
        Dim result As String = ""
        Dim xDoc As XElement = XElement.Load(FileName)

        Dim Q1 = From c In xDoc.Elements Select c Where c.Attribute("group") = "load"
        For Each i1 In Q1
            If i1.Name.LocalName = DeviceInfo Then
                result = GetChildren(xDoc, i1.Name.LocalName)
            End If
        Next
        Return result
    End Function

    ''' <summary>
    ''' Every descendant of every element with the given name adds one line "caption: value"; e.g. a
    ''' child with c="Model" and text X gives "Model: X" plus a line break. A descendant without a c
    ''' attribute throws, and a nested element's text also appears in its parent's value.
    ''' </summary>
    Private Shared Function GetChildren(ByVal Xe As XElement, ByVal ChildrenName As String) As String
        Dim result As String = ""
        Dim Q2 = From c In Xe.Descendants(ChildrenName) Select c
        For Each c2 In Q2.Descendants
            result = result & String.Format("{0}: {1}{2}", c2.Attribute("c").Value, c2.Value, vbNewLine)
        Next
        Return result
    End Function

    Private Sub btnSettings_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSettings.ItemClick
        ' The handler casts the sender to the bar manager and uses the pressed link's caption as
        ' the child window title.
        Dim b As DevExpress.XtraBars.BarManager = CType(sender, DevExpress.XtraBars.BarManager)
        AddMdiChild(b.PressedLink.Caption, frmSettings, Nothing)
    End Sub

    Private Sub btnComPort_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnComPort.ItemClick, btnCheckComPort.ItemClick
        ' Both connection buttons share this handler and need a device to be loaded first.
        If barXML.Caption = "Συσκευή" OrElse barXML.Caption = "Device" Then
            XtraMessageBox.Show(IIf(My.Settings.Greek, "Παρακαλώ επιλέξτε πρώτα συσκευή", "Please choose first a device"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            frmConnection.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Exports the active child's Grid1 in the format of the pressed button; icon and profile
    ''' windows have no grid data and are refused. The caption is split at "|": "Simple text | .txt"
    ''' gives the dialog title "Simple text " and is itself used as the filter.
    ''' </summary>
    Private Sub btnXls_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnXls.ItemClick, btnXlsX.ItemClick, btnPdf.ItemClick, btnTxt.ItemClick, btnCsv.ItemClick, btnRtf.ItemClick, btnHtml.ItemClick
        Dim frm As DevExpress.XtraEditors.XtraForm = CType(ActiveMdiChild, DevExpress.XtraEditors.XtraForm)
        If frm Is Nothing Then
            XtraMessageBox.Show(IIf(My.Settings.Greek, "Δεν βρέθηκε πληροφορία προς εξαγωγή.", "There is nothing to export."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If frm.Tag Is Nothing Then Exit Sub
        Select Case frm.Tag
            Case "ICONS", "PROFILE"
                XtraMessageBox.Show(IIf(My.Settings.Greek, "Δεν βρέθηκε πληροφορία προς εξαγωγή.", "There is nothing to export."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
        End Select

        Dim b As DevExpress.XtraBars.BarManager = CType(sender, DevExpress.XtraBars.BarManager)
        ' A caption without "|" makes IndexOf return -1 and Substring throw
        ' ArgumentOutOfRangeException.
        Dim result As String = ShowSaveFileDialog(b.PressedLink.Caption.Substring(0, b.PressedLink.Caption.IndexOf("|")), b.PressedLink.Caption, frm.Text)
        If result <> "" Then
            ' Controls.Find searches nested controls too; First throws when the child has no
            ' control named Grid1.
            Dim xGrid As DevExpress.XtraGrid.GridControl = CType(frm.Controls.Find("Grid1", True).First, DevExpress.XtraGrid.GridControl)
            Select Case b.PressedLink.Item.Name
                Case "btnXls"
                    xGrid.MainView.ExportToXls(result)
                Case "btnXlsX"
                    xGrid.MainView.ExportToXlsx(result)
                Case "btnPdf"
                    xGrid.MainView.ExportToPdf(result)
                Case "btnTxt"
                    xGrid.MainView.ExportToText(result)
                Case "btnCsv"
                    ' Semicolon-separated output written in text mode, so values are exported as
                    ' shown, encoded with code page 1253.
                    Dim p = New DevExpress.XtraPrinting.CsvExportOptions With {.Separator = ";"}
                    p.TextExportMode = DevExpress.XtraPrinting.TextExportMode.Text
                    p.Encoding = System.Text.Encoding.GetEncoding(1253)
                    xGrid.MainView.ExportToCsv(result, p)
                Case "btnRtf"
                    xGrid.MainView.ExportToRtf(result)
                Case "btnHtml"
                    xGrid.MainView.ExportToHtml(result)
            End Select

            ' The file is offered for viewing only if the export actually created it.
            If IO.File.Exists(result) Then
                OpenFile(result)
            Else
                XtraMessageBox.Show(IIf(My.Settings.Greek, "Παρουσιάστηκε σφάλμα κατά τη δημιουργία του αρχείου", "An error ocured while trying to create the file"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the chosen path, or "" when the dialog is not confirmed; callers test for "". The
    ''' suggested name is the profile, the window text and today's date as dd-MM-yyyy, joined by
    ''' underscores.
    ''' </summary>
    Public Function ShowSaveFileDialog(ByVal title As String, ByVal filter As String, ByVal FileName As String) As String
        Using DlgFileSave As New SaveFileDialog
            Dim txt As String = Application.ProductName
            ' LastIndexOf returns -1 when there is no dot, giving 0, so the whole product name is
            ' kept.
            Dim idx As Integer = txt.LastIndexOf(".") + 1
            If idx > 0 Then
                txt = txt.Substring(idx, txt.Length - idx)
            End If
            ' Remove drops the last character, the space left before "|" when the caption was
            ' split.
            DlgFileSave.Title = IIf(My.Settings.Greek, "Εξαγωγή σε ", "Export at") & title.Remove(title.Length - 1)
            DlgFileSave.FileName = String.Format("{0}_{1}_{2:dd-MM-yyyy}", Profile, FileName, Today)
            DlgFileSave.Filter = filter
            Dim rslt As DialogResult = DlgFileSave.ShowDialog()
            If rslt = Windows.Forms.DialogResult.OK Then
            Else
                Return ""
            End If
            Return DlgFileSave.FileName
        End Using
    End Function

    Public Sub OpenFile(ByVal fileName As String)
        Dim msg As String = IIf(My.Settings.Greek, "Το αρχείο δημιουργήθηκε με επιτυχία. Θα θέλατε να το δείτε;", "The file was created successfully. Would you like to view it?")
        ' The default button is No, so Enter does not open the file.
        Dim res = XtraMessageBox.Show(msg, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If res <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Try
            ProcessIt(fileName)
        Catch
            XtraMessageBox.Show(Me, IIf(My.Settings.Greek, "Δεν βρέθηκε κατάλληλη εφαρμογή για το άνοιγμα του συγκεκριμένου τύπου αρχείου", "No suitable application for opening this type of file was found"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub ProcessIt(FileName As String)
        ' Starting a document path with the Open verb hands it to the program registered for its
        ' extension; Process.Start throws when there is none, which the callers catch.
        Dim process As New Process()
        process.StartInfo.FileName = FileName
        process.StartInfo.Verb = "Open"
        process.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
        process.Start()
    End Sub

    Private Sub btnHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnManual.ItemClick
        Dim filepath = Application.StartupPath & "\manual.pdf"
        ' Missing manual and missing viewer give two different messages.
        If IO.File.Exists(filepath) Then

            Try
                ProcessIt(filepath)
            Catch
                XtraMessageBox.Show(Me, IIf(My.Settings.Greek, "Δεν βρέθηκε κατάλληλη εφαρμογή για το άνοιγμα του συγκεκριμένου τύπου αρχείου", "No suitable application for opening this type of file was found"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            XtraMessageBox.Show(IIf(My.Settings.Greek, "Το αρχείο του εγχειριδίου χρήσης δεν βρέθηκε", "The Help file was not found"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub

    Private Sub btnImport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnImportComma.ItemClick
        AddMdiChild(IIf(My.Settings.Greek, "Εισαγωγή πληροφοριών", "Import data"), frmImport, Nothing)
    End Sub

    Private Sub btnPrint_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnPrint.ItemClick
        ' Needs the same active child and Grid1 as export, with the same refusals for icon and
        ' profile windows.
        Dim frm As DevExpress.XtraEditors.XtraForm = CType(ActiveMdiChild, DevExpress.XtraEditors.XtraForm)
        If frm Is Nothing Then
            XtraMessageBox.Show(IIf(My.Settings.Greek, "Δεν βρέθηκε πληροφορία προς εκτύπωση.", "There was nothing to print"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If

        If frm.Tag Is Nothing Then Exit Sub
        Select Case frm.Tag
            Case "ICONS", "PROFILE"
                XtraMessageBox.Show(IIf(My.Settings.Greek, "Δεν βρέθηκε πληροφορία προς εκτύπωση.", "There was nothing to print"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
        End Select

        Dim frmGrid As DevExpress.XtraGrid.GridControl = CType(frm.Controls.Find("Grid1", True).First, DevExpress.XtraGrid.GridControl)
        frmGrid.ShowPrintPreview()
    End Sub

    Private Sub RepositoryItemRadioGroup1_EditValueChanged(sender As Object, e As EventArgs) Handles RepositoryItemRadioGroup1.EditValueChanged
        ' sender is late-bound; the value is saved at once, but captions change only after a
        ' restart because SetLanguage runs only in frmMain_Load.
        My.Settings.Greek = sender.editvalue
        My.Settings.Save()
        If My.Settings.Greek Then
            XtraMessageBox.Show("Παρακαλώ επανεκκινήστε την εφαρμογή", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            XtraMessageBox.Show("Please restart the application to reflect the changes", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    Private Sub btnAbout_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAbout.ItemClick
        frmAbout.ShowDialog()
    End Sub


    Private Sub btnBackup_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnBackup.ItemClick
        frmBackupDatabases.ShowDialog()
    End Sub

    Private Sub btnRestore_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRestore.ItemClick
        frmRestoreDatabases.ShowDialog()
    End Sub

    ''' <summary>
    ''' Compares the text before the first "@" (e.g. "Shop" from "Shop@x") with each XML file's
    ''' device name and returns the root element's first attribute value, or Nothing when no file
    ''' matches. A file with no DeviceInfo children makes First throw.
    ''' </summary>
    Private Function GetDatabaseName(ByVal Description As String) As String
        Dim splDesc() As String = Description.Split(CChar("@"))
        Dim files() As String = IO.Directory.GetFiles(Application.StartupPath & "\XML\", "*.xml")
        For I As Integer = 0 To files.Count - 1
            Dim FInfo As New IO.FileInfo(files(I))

            Dim xDoc As XElement
            xDoc = XElement.Load(String.Format("{0}\XML\{1}.xml", Application.StartupPath, FInfo.Name.Replace(".xml", "")))
            Dim query = From c In xDoc.Descendants("DeviceInfo").Elements Select c.Value
            Dim name As String = query.First
            If splDesc(0) = name Then
                Return (xDoc.FirstAttribute.Value)
            End If
        Next

        Return Nothing
    End Function

    Private Sub FillServerDatabases()
        If IO.Directory.Exists(Application.StartupPath & "\DB") = False Then
            IO.Directory.CreateDirectory(Application.StartupPath & "\DB")
        End If

        ' The list is cleared and then replaced by a new one built from the file names, e.g.
        ' "DB\Shop.mdb" gives "Shop".
        ServerDatabases.Clear()
        Dim files() As String = IO.Directory.GetFiles(Application.StartupPath & "\DB\", "*.mdb")
        For I As Integer = 0 To files.Count - 1
            files(I) = IO.Path.GetFileNameWithoutExtension(files(I))
        Next
        ServerDatabases = files.ToList
    End Sub

    Private Sub chk737_CheckedChanged(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles chk737.CheckedChanged
        ' Only the glyph follows the checked state.
        If chk737.Checked Then
            chk737.Glyph = My.Resources.check
        Else
            chk737.Glyph = My.Resources.uncheck
        End If
    End Sub

    Private Sub btnActivateWebPages_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnActivateWebPages.ItemClick
        frmActivateWebPages.ShowDialog()
    End Sub

    Private Sub btnEtiketes_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles btnEtiketes.LinkClicked
        ' The tag passed on is the link's own tag.
        AddMdiChild(e.Link.Caption, New frmControls(frmControls.LoadControl.Labeling), e.Link.Item.Tag)
    End Sub

    ''' <summary>
    ''' Lets the user pick a .repx layout, stores it as LastRepx, binds every Customers column to
    ''' its report field, and opens a print preview.
    ''' </summary>
    Private Sub btnEtiketesPreview_LinkClicked(sender As Object, e As DevExpress.XtraNavBar.NavBarLinkEventArgs) Handles btnEtiketesPreview.LinkClicked

        FileOpen.Filter = "Report files (*.repx)|*.repx"
        FileOpen.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
        Select Case FileOpen.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                My.Settings.LastRepx = FileOpen.FileName
                My.Settings.Save()
            Case Windows.Forms.DialogResult.Cancel
                Exit Sub
        End Select

        If My.Settings.LastRepx = "" Then
            XtraMessageBox.Show("Παρακαλώ επιλέξτε το αρχείο αναφοράς", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim rRep As New XtraReport1
        ' The layout is read from the dialog's file name, the same path just stored in LastRepx.
        rRep.LoadLayout(FileOpen.FileName)

        ' Reads every Customers row using the saved device setting; the table is disposed at End
        ' Using, after the bindings and data source are set.
        Using dt As DataTable = GetDataTable("SELECT * From Customers", My.Settings.LoadXml)
            rRep._Index.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "Index"))
            rRep._ClientCode.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ClientCode"))
            rRep._ClientDescription.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ClientDescription"))
            rRep._MaxBonus.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "MaxBonus"))
            rRep._Bonus.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "Bonus"))
            rRep._DiscountAmount.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "DiscountAmount"))
            rRep._ComLine1.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ComLine1"))
            rRep._ComLine2.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ComLine2"))
            rRep._ComLine3.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ComLine3"))
            rRep._ComLine4.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ComLine4"))
            rRep._DiscountType.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "DiscountType"))
            rRep._ActiveClient.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ActiveClient"))
            rRep._CouponType.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "CouponType"))
            rRep._IndexItem.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "IndexItem"))
            rRep._CommLine1.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "CommLine1"))
            rRep._CommLine2.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "CommLine2"))
            rRep._CommLine3.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "CommLine3"))

            ' Both barcodes take the same columns as the client code and description fields.
            rRep.barcode1.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ClientCode"))
            rRep.barcode2.DataBindings.Add(New DevExpress.XtraReports.UI.XRBinding("Text", dt, "ClientDescription"))


            rRep.DataSource = dt
        End Using
        rRep.CreateDocument()


        Dim rpt As New DevExpress.XtraReports.UI.ReportPrintTool(rRep, False)
        ' False makes the pages build before the preview opens instead of in the background.
        rpt.Report.CreateDocument(False)
        rpt.ShowPreviewDialog()
    End Sub

    Private Sub btnModules_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnModules.ItemClick
        frmModules.ShowDialog()
    End Sub

    Private Sub BarButtonItem2_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSyncGGPS.ItemClick
        Stoixeia.ShowDialog()
    End Sub

    Private Sub btnSyncClock_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSyncClock.ItemClick
        ClockSync.ShowDialog()
    End Sub

    Private Sub btnUploadSFiles_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnUploadSFiles.ItemClick
        UploadSFiles.ShowDialog()
    End Sub

    Private Sub btnExecuteSql_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnExecuteSql.ItemClick
        Using FileOpen As New OpenFileDialog With {.Title = If(My.Settings.Greek, "Επιλέξτε το sql script...", "Please choose the sql script..."), .Filter = "Sql files (*.sql)|*.sql|All files (*.*)|*.*", .InitialDirectory = Application.StartupPath & "\scripts\"}

            Dim rslt As DialogResult = FileOpen.ShowDialog()
            If rslt = Windows.Forms.DialogResult.OK Then
                Using fls As New IO.StreamReader(FileOpen.FileName)
                    Try
                        Dim ext = FileOpen.SafeFileName.Split(CChar("@"))
                        Dim localDb As String = My.Settings.MyConn.ToString & ";Initial Catalog=" & ext(0)
                        ' This assignment replaces the previous one, so the connection always uses
                        ' the Jet provider; |DataDirectory| is resolved by the data provider at
                        ' open time.
                        localDb = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=|DataDirectory|\DB\" & ext(0) & ".mdb"

                        Using lconnection As New OleDb.OleDbConnection(localDb)
                            Using lcommand As New OleDb.OleDbCommand
                                lconnection.Open()
                                lcommand.Connection = lconnection
                                lcommand.CommandText = fls.ReadToEnd
                                lcommand.ExecuteNonQuery()
                                lconnection.Close()
                            End Using
                        End Using
                        XtraMessageBox.Show(If(My.Settings.Greek, "H εκτέλεση του script έγινε με επιτυχία.", "The script was executed successfully."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)

                    Catch ex As Exception
                        XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End Using

            Else
                Exit Sub
            End If

        End Using
    End Sub

    Private Sub BarButtonItem4_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSendCommand.ItemClick
        Dim frm As New TestPad
        frm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Needs a loaded device, then uses a new frmKeyboard only for its Parser: the device's total
    ''' key count picks the layout, 30 for 5x6, 35 for 5x7, 36 for 6x6, 40 for 5x8 and 42 for 6x7.
    ''' Any other count, or no device version, opens nothing, and exceptions are shown.
    ''' </summary>
    Private Sub BarButtonItem5_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnProgramKeyboard.ItemClick
        Try
            If barXML.Caption = "Συσκευή" OrElse barXML.Caption = "Device" Then
                XtraMessageBox.Show(IIf(My.Settings.Greek, "Παρακαλώ επιλέξτε πρώτα συσκευή", "Please choose first a device"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            Else

                Dim frm As New frmKeyboard
                If frm.Parser.DeviceVersion Is Nothing Then

                Else


                    Select Case frm.Parser.DeviceVersion.TotalKeys
                        Case 30
                            Dim tform As New frmKeyboard5x6(frm.Parser)
                            tform.ShowDialog()
                        Case 35
                            Dim tform As New frmKeyboard5x7(frm.Parser)
                            tform.ShowDialog()
                        Case 36
                            Dim tform As New frmKeyboard6x6(frm.Parser)
                            tform.ShowDialog()
                        Case 40
                            Dim tform As New frmKeyboard5x8(frm.Parser)
                            tform.ShowDialog()
                        Case 42
                            Dim tform As New frmKeyboard6x7(frm.Parser)
                            tform.ShowDialog()
                    End Select

                End If

            End If
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub BarButtonItem2_ItemClick_1(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BtnEftPos.ItemClick
        ' The shared IsOldDevice flag decides which EFT POS form opens.
        If IsOldDevice Then
            Dim frm As New frmEftPos
            frm.ShowDialog()
        Else
            Dim frm As New frmEftPosNEW
            frm.ShowDialog()
        End If

    End Sub

    Private Sub BarButtonItem2_ItemClick_2(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles BarButtonItem2.ItemClick
        Dim frm As New frmIssuerInfo
        frm.ShowDialog()
    End Sub

    Private Sub frmMain_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

    End Sub

    ''' <summary>
    ''' Shows a "device not found" message in the current language.
    ''' </summary>
    Private Sub DeviceNotFound()
        If My.Settings.Greek Then
            XtraMessageBox.Show("Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            XtraMessageBox.Show("The device was not found. Please check the connection settings.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class

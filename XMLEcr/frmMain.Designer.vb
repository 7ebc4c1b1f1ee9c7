<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.NAVBAR = New DevExpress.XtraNavBar.NavBarControl()
        Me.barXML = New DevExpress.XtraNavBar.NavBarGroup()
        Me.btnXmlLoad = New DevExpress.XtraNavBar.NavBarItem()
        Me.btnCreateDatabase = New DevExpress.XtraNavBar.NavBarItem()
        Me.barProfile = New DevExpress.XtraNavBar.NavBarGroup()
        Me.btnProfileSelect = New DevExpress.XtraNavBar.NavBarItem()
        Me.btnProfileEdit = New DevExpress.XtraNavBar.NavBarItem()
        Me.barEtiketes = New DevExpress.XtraNavBar.NavBarGroup()
        Me.btnEtiketes = New DevExpress.XtraNavBar.NavBarItem()
        Me.btnEtiketesPreview = New DevExpress.XtraNavBar.NavBarItem()
        Me.NavBarItem1 = New DevExpress.XtraNavBar.NavBarItem()
        Me.btnProfil = New DevExpress.XtraNavBar.NavBarItem()
        Me.MdiMan = New DevExpress.XtraTabbedMdi.XtraTabbedMdiManager(Me.components)
        Me.BarMan = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.btnFile = New DevExpress.XtraBars.BarSubItem()
        Me.btnSettings = New DevExpress.XtraBars.BarButtonItem()
        Me.btnImportFromFile = New DevExpress.XtraBars.BarSubItem()
        Me.btnImportComma = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExport = New DevExpress.XtraBars.BarSubItem()
        Me.btnXls = New DevExpress.XtraBars.BarButtonItem()
        Me.btnXlsX = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPdf = New DevExpress.XtraBars.BarButtonItem()
        Me.btnTxt = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRtf = New DevExpress.XtraBars.BarButtonItem()
        Me.btnCsv = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHtml = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDatabase = New DevExpress.XtraBars.BarSubItem()
        Me.btnExecuteSql = New DevExpress.XtraBars.BarButtonItem()
        Me.btnBackup = New DevExpress.XtraBars.BarButtonItem()
        Me.btnRestore = New DevExpress.XtraBars.BarButtonItem()
        Me.btnPrint = New DevExpress.XtraBars.BarButtonItem()
        Me.btnExit = New DevExpress.XtraBars.BarButtonItem()
        Me.btnDevice = New DevExpress.XtraBars.BarSubItem()
        Me.btnCheckComPort = New DevExpress.XtraBars.BarButtonItem()
        Me.btnActivateWebPages = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSyncGGPS = New DevExpress.XtraBars.BarButtonItem()
        Me.btnUploadSFiles = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSendCommand = New DevExpress.XtraBars.BarButtonItem()
        Me.btnProgramKeyboard = New DevExpress.XtraBars.BarButtonItem()
        Me.BtnEftPos = New DevExpress.XtraBars.BarButtonItem()
        Me.BarButtonItem2 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnModules = New DevExpress.XtraBars.BarButtonItem()
        Me.btnHelp = New DevExpress.XtraBars.BarSubItem()
        Me.btnManual = New DevExpress.XtraBars.BarButtonItem()
        Me.btnAbout = New DevExpress.XtraBars.BarButtonItem()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.btnLanguage = New DevExpress.XtraBars.BarEditItem()
        Me.RepositoryItemRadioGroup1 = New DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup()
        Me.btnComPort = New DevExpress.XtraBars.BarButtonItem()
        Me.chk737 = New DevExpress.XtraBars.BarCheckItem()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.BarButtonItem1 = New DevExpress.XtraBars.BarButtonItem()
        Me.btnSyncClock = New DevExpress.XtraBars.BarButtonItem()
        Me.FileOpen = New System.Windows.Forms.OpenFileDialog()
        Me.DefLookFeel = New DevExpress.LookAndFeel.DefaultLookAndFeel(Me.components)
        Me.Alert = New DevExpress.XtraBars.Alerter.AlertControl(Me.components)
        Me.DlgFileSave = New System.Windows.Forms.SaveFileDialog()
        CType(Me.NAVBAR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MdiMan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarMan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NAVBAR
        '
        Me.NAVBAR.ActiveGroup = Me.barXML
        Me.NAVBAR.Dock = System.Windows.Forms.DockStyle.Left
        Me.NAVBAR.Groups.AddRange(New DevExpress.XtraNavBar.NavBarGroup() {Me.barProfile, Me.barXML, Me.barEtiketes})
        Me.NAVBAR.Items.AddRange(New DevExpress.XtraNavBar.NavBarItem() {Me.btnXmlLoad, Me.btnCreateDatabase, Me.NavBarItem1, Me.btnProfil, Me.btnProfileSelect, Me.btnProfileEdit, Me.btnEtiketes, Me.btnEtiketesPreview})
        Me.NAVBAR.Location = New System.Drawing.Point(0, 23)
        Me.NAVBAR.Name = "NAVBAR"
        Me.NAVBAR.OptionsNavPane.ExpandedWidth = 208
        Me.NAVBAR.Size = New System.Drawing.Size(208, 360)
        Me.NAVBAR.TabIndex = 0
        Me.NAVBAR.Text = "NavBarControl1"
        Me.NAVBAR.View = New DevExpress.XtraNavBar.ViewInfo.SkinNavigationPaneViewInfoRegistrator()
        '
        'barXML
        '
        Me.barXML.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.barXML.Appearance.Options.UseFont = True
        Me.barXML.Caption = "Συσκευή"
        Me.barXML.Expanded = True
        Me.barXML.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.btnXmlLoad), New DevExpress.XtraNavBar.NavBarItemLink(Me.btnCreateDatabase)})
        Me.barXML.Name = "barXML"
        '
        'btnXmlLoad
        '
        Me.btnXmlLoad.Caption = "Επιλογή συσκευής"
        Me.btnXmlLoad.Name = "btnXmlLoad"
        '
        'btnCreateDatabase
        '
        Me.btnCreateDatabase.Caption = "Προσθήκη συσκευής"
        Me.btnCreateDatabase.Name = "btnCreateDatabase"
        '
        'barProfile
        '
        Me.barProfile.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.barProfile.Appearance.Options.UseFont = True
        Me.barProfile.Caption = "Προφίλ"
        Me.barProfile.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.btnProfileSelect), New DevExpress.XtraNavBar.NavBarItemLink(Me.btnProfileEdit)})
        Me.barProfile.Name = "barProfile"
        '
        'btnProfileSelect
        '
        Me.btnProfileSelect.Caption = "Επιλογή προφίλ"
        Me.btnProfileSelect.Name = "btnProfileSelect"
        '
        'btnProfileEdit
        '
        Me.btnProfileEdit.Caption = "Προσθήκη - Επεξεργασία"
        Me.btnProfileEdit.Name = "btnProfileEdit"
        Me.btnProfileEdit.Tag = "PROFILE"
        '
        'barEtiketes
        '
        Me.barEtiketes.Caption = "Ετικέτες"
        Me.barEtiketes.ItemLinks.AddRange(New DevExpress.XtraNavBar.NavBarItemLink() {New DevExpress.XtraNavBar.NavBarItemLink(Me.btnEtiketes), New DevExpress.XtraNavBar.NavBarItemLink(Me.btnEtiketesPreview)})
        Me.barEtiketes.Name = "barEtiketes"
        '
        'btnEtiketes
        '
        Me.btnEtiketes.Caption = "Σχεδίαση"
        Me.btnEtiketes.Name = "btnEtiketes"
        '
        'btnEtiketesPreview
        '
        Me.btnEtiketesPreview.Caption = "Εκτύπωση"
        Me.btnEtiketesPreview.Name = "btnEtiketesPreview"
        '
        'NavBarItem1
        '
        Me.NavBarItem1.Caption = "NavBarItem1"
        Me.NavBarItem1.Name = "NavBarItem1"
        '
        'btnProfil
        '
        Me.btnProfil.Caption = "Επιλογή"
        Me.btnProfil.Name = "btnProfil"
        '
        'MdiMan
        '
        Me.MdiMan.ClosePageButtonShowMode = DevExpress.XtraTab.ClosePageButtonShowMode.InTabControlHeader
        Me.MdiMan.MdiParent = Me
        '
        'BarMan
        '
        Me.BarMan.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar3})
        Me.BarMan.DockControls.Add(Me.barDockControlTop)
        Me.BarMan.DockControls.Add(Me.barDockControlBottom)
        Me.BarMan.DockControls.Add(Me.barDockControlLeft)
        Me.BarMan.DockControls.Add(Me.barDockControlRight)
        Me.BarMan.Form = Me
        Me.BarMan.Items.AddRange(New DevExpress.XtraBars.BarItem() {Me.btnFile, Me.btnExit, Me.btnSettings, Me.btnComPort, Me.btnDevice, Me.btnCheckComPort, Me.BarButtonItem1, Me.btnExport, Me.btnHtml, Me.btnPdf, Me.btnRtf, Me.btnTxt, Me.btnXls, Me.btnXlsX, Me.btnManual, Me.btnImportFromFile, Me.btnImportComma, Me.btnPrint, Me.btnCsv, Me.btnLanguage, Me.btnHelp, Me.btnAbout, Me.btnDatabase, Me.btnExecuteSql, Me.btnBackup, Me.btnRestore, Me.chk737, Me.btnActivateWebPages, Me.btnModules, Me.btnSyncGGPS, Me.btnUploadSFiles, Me.btnSyncClock, Me.btnSendCommand, Me.btnProgramKeyboard, Me.BtnEftPos, Me.BarButtonItem2})
        Me.BarMan.MainMenu = Me.Bar1
        Me.BarMan.MaxItemId = 47
        Me.BarMan.RepositoryItems.AddRange(New DevExpress.XtraEditors.Repository.RepositoryItem() {Me.RepositoryItemRadioGroup1})
        Me.BarMan.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Main menu"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 0
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnFile), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDevice), New DevExpress.XtraBars.LinkPersistInfo(Me.btnModules), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHelp)})
        Me.Bar1.OptionsBar.MultiLine = True
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Main menu"
        '
        'btnFile
        '
        Me.btnFile.Caption = "Αρχείο"
        Me.btnFile.Id = 0
        Me.btnFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSettings, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnImportFromFile, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExport), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDatabase, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPrint, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExit, True)})
        Me.btnFile.Name = "btnFile"
        '
        'btnSettings
        '
        Me.btnSettings.Caption = "Ρυθμίσεις"
        Me.btnSettings.Id = 6
        Me.btnSettings.ImageOptions.Image = My.Resources.Resources._1322056054_emblem_system
        Me.btnSettings.Name = "btnSettings"
        '
        'btnImportFromFile
        '
        Me.btnImportFromFile.Caption = "Εισαγωγή"
        Me.btnImportFromFile.Id = 23
        Me.btnImportFromFile.ImageOptions.Image = My.Resources.Resources.import
        Me.btnImportFromFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnImportComma)})
        Me.btnImportFromFile.Name = "btnImportFromFile"
        '
        'btnImportComma
        '
        Me.btnImportComma.Caption = "Αρχείο οριοθετημένο με κόμμα | .csv"
        Me.btnImportComma.Id = 24
        Me.btnImportComma.ImageOptions.Image = My.Resources.Resources.csv
        Me.btnImportComma.Name = "btnImportComma"
        '
        'btnExport
        '
        Me.btnExport.Caption = "Εξαγωγή"
        Me.btnExport.Id = 15
        Me.btnExport.ImageOptions.Image = My.Resources.Resources.export__2_
        Me.btnExport.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnXls), New DevExpress.XtraBars.LinkPersistInfo(Me.btnXlsX), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPdf, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTxt, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRtf), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCsv), New DevExpress.XtraBars.LinkPersistInfo(Me.btnHtml, True)})
        Me.btnExport.Name = "btnExport"
        '
        'btnXls
        '
        Me.btnXls.Caption = "Microsoft Excel 2003 | .xls"
        Me.btnXls.Id = 20
        Me.btnXls.ImageOptions.Image = My.Resources.Resources.excel
        Me.btnXls.Name = "btnXls"
        '
        'btnXlsX
        '
        Me.btnXlsX.Caption = "Microsoft Excel 2007 | .xlsx"
        Me.btnXlsX.Id = 21
        Me.btnXlsX.ImageOptions.Image = My.Resources.Resources.excel
        Me.btnXlsX.Name = "btnXlsX"
        '
        'btnPdf
        '
        Me.btnPdf.Caption = "Adode Acrobat | .pdf"
        Me.btnPdf.Id = 17
        Me.btnPdf.ImageOptions.Image = My.Resources.Resources.adobe
        Me.btnPdf.Name = "btnPdf"
        '
        'btnTxt
        '
        Me.btnTxt.Caption = "Απλό κείμενο | .txt"
        Me.btnTxt.Id = 19
        Me.btnTxt.ImageOptions.Image = My.Resources.Resources.text
        Me.btnTxt.Name = "btnTxt"
        '
        'btnRtf
        '
        Me.btnRtf.Caption = "Εμπλουτισμένο κείμενο | .rtf"
        Me.btnRtf.Id = 18
        Me.btnRtf.ImageOptions.Image = My.Resources.Resources.text
        Me.btnRtf.Name = "btnRtf"
        '
        'btnCsv
        '
        Me.btnCsv.Caption = "Κείμενο οριοθετημένο με κόμμα | .csv"
        Me.btnCsv.Id = 26
        Me.btnCsv.ImageOptions.Image = My.Resources.Resources.csv
        Me.btnCsv.Name = "btnCsv"
        '
        'btnHtml
        '
        Me.btnHtml.Caption = "Ιστοσελίδα | .html"
        Me.btnHtml.Id = 16
        Me.btnHtml.ImageOptions.Image = My.Resources.Resources.html
        Me.btnHtml.Name = "btnHtml"
        '
        'btnDatabase
        '
        Me.btnDatabase.Caption = "Βάση δεδομένων"
        Me.btnDatabase.Id = 32
        Me.btnDatabase.ImageOptions.Image = My.Resources.Resources._1322055972_database
        Me.btnDatabase.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnExecuteSql), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBackup, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRestore)})
        Me.btnDatabase.Name = "btnDatabase"
        '
        'btnExecuteSql
        '
        Me.btnExecuteSql.Caption = "Εκτέλεση script | .sql"
        Me.btnExecuteSql.Id = 33
        Me.btnExecuteSql.ImageOptions.Image = My.Resources.Resources._1322056106_media_scripts
        Me.btnExecuteSql.Name = "btnExecuteSql"
        '
        'btnBackup
        '
        Me.btnBackup.Caption = "Backup"
        Me.btnBackup.Id = 34
        Me.btnBackup.ImageOptions.Image = My.Resources.Resources._1322056155_3floppy_unmount
        Me.btnBackup.Name = "btnBackup"
        '
        'btnRestore
        '
        Me.btnRestore.Caption = "Restore"
        Me.btnRestore.Id = 35
        Me.btnRestore.ImageOptions.Image = My.Resources.Resources._1322056161_view_restore
        Me.btnRestore.Name = "btnRestore"
        '
        'btnPrint
        '
        Me.btnPrint.Caption = "Εκτύπωση..."
        Me.btnPrint.Id = 25
        Me.btnPrint.ImageOptions.Image = My.Resources.Resources.print
        Me.btnPrint.Name = "btnPrint"
        '
        'btnExit
        '
        Me.btnExit.Caption = "Έξοδος"
        Me.btnExit.Id = 1
        Me.btnExit.ImageOptions.Image = My.Resources.Resources._1322056288_system_shutdown
        Me.btnExit.Name = "btnExit"
        '
        'btnDevice
        '
        Me.btnDevice.Caption = "Συσκευή"
        Me.btnDevice.Id = 10
        Me.btnDevice.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnCheckComPort), New DevExpress.XtraBars.LinkPersistInfo(Me.btnActivateWebPages), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSyncGGPS), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSyncClock), New DevExpress.XtraBars.LinkPersistInfo(Me.btnUploadSFiles), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSendCommand), New DevExpress.XtraBars.LinkPersistInfo(Me.btnProgramKeyboard), New DevExpress.XtraBars.LinkPersistInfo(Me.BtnEftPos), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2)})
        Me.btnDevice.Name = "btnDevice"
        '
        'btnCheckComPort
        '
        Me.btnCheckComPort.Caption = "Έλεγχος επικοινωνίας"
        Me.btnCheckComPort.Id = 11
        Me.btnCheckComPort.Name = "btnCheckComPort"
        '
        'btnActivateWebPages
        '
        Me.btnActivateWebPages.Caption = "Ενεργοποίηση υπηρεσιών"
        Me.btnActivateWebPages.Id = 38
        Me.btnActivateWebPages.Name = "btnActivateWebPages"
        '
        'btnSyncGGPS
        '
        Me.btnSyncGGPS.Caption = "Στοιχεία Γ.Γ.Π.Σ."
        Me.btnSyncGGPS.Id = 40
        Me.btnSyncGGPS.Name = "btnSyncGGPS"
        '
        'btnUploadSFiles
        '
        Me.btnUploadSFiles.Caption = "Διαβίβαση αρχείων ημέρας στη Γ.Γ.Π.Σ."
        Me.btnUploadSFiles.Id = 41
        Me.btnUploadSFiles.Name = "btnUploadSFiles"
        '
        'btnSendCommand
        '
        Me.btnSendCommand.Caption = "Αποστολή εντολής"
        Me.btnSendCommand.Id = 43
        Me.btnSendCommand.Name = "btnSendCommand"
        '
        'btnProgramKeyboard
        '
        Me.btnProgramKeyboard.Caption = "Προγραμματισμός πληκτρολογίου"
        Me.btnProgramKeyboard.Id = 44
        Me.btnProgramKeyboard.Name = "btnProgramKeyboard"
        '
        'BtnEftPos
        '
        Me.BtnEftPos.Caption = "Προγραμματισμός EFTPOS"
        Me.BtnEftPos.Id = 45
        Me.BtnEftPos.Name = "BtnEftPos"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Στοιχεία εκδότη τιμολογίου"
        Me.BarButtonItem2.Id = 46
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'btnModules
        '
        Me.btnModules.Caption = "Modules"
        Me.btnModules.Id = 39
        Me.btnModules.Name = "btnModules"
        '
        'btnHelp
        '
        Me.btnHelp.Caption = "Βοήθεια"
        Me.btnHelp.Id = 29
        Me.btnHelp.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnManual), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAbout)})
        Me.btnHelp.Name = "btnHelp"
        '
        'btnManual
        '
        Me.btnManual.Caption = "Εγχειρίδιο χρήσης"
        Me.btnManual.Id = 22
        Me.btnManual.Name = "btnManual"
        '
        'btnAbout
        '
        Me.btnAbout.Caption = "Σχετικά..."
        Me.btnAbout.Id = 30
        Me.btnAbout.Name = "btnAbout"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Status bar"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(DevExpress.XtraBars.BarLinkUserDefines.Width, Me.btnLanguage, "", True, True, True, 94), New DevExpress.XtraBars.LinkPersistInfo(Me.btnComPort, True), New DevExpress.XtraBars.LinkPersistInfo(Me.chk737, True)})
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DisableClose = True
        Me.Bar3.OptionsBar.DisableCustomization = True
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Status bar"
        '
        'btnLanguage
        '
        Me.btnLanguage.Caption = "Language"
        Me.btnLanguage.Description = "Language"
        Me.btnLanguage.Edit = Me.RepositoryItemRadioGroup1
        Me.btnLanguage.EditValue = True
        Me.btnLanguage.EditWidth = 80
        Me.btnLanguage.Id = 27
        Me.btnLanguage.ItemClickFireMode = DevExpress.XtraBars.BarItemEventFireMode.Immediate
        Me.btnLanguage.Name = "btnLanguage"
        '
        'RepositoryItemRadioGroup1
        '
        Me.RepositoryItemRadioGroup1.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(True, "GR"), New DevExpress.XtraEditors.Controls.RadioGroupItem(False, "EN")})
        Me.RepositoryItemRadioGroup1.Name = "RepositoryItemRadioGroup1"
        '
        'btnComPort
        '
        Me.btnComPort.Caption = " "
        Me.btnComPort.Id = 9
        Me.btnComPort.Name = "btnComPort"
        '
        'chk737
        '
        Me.chk737.Caption = "Encoding (737)"
        Me.chk737.Id = 37
        Me.chk737.ImageOptions.Image = My.Resources.Resources.uncheck
        Me.chk737.Name = "chk737"
        Me.chk737.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.chk737.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 0)
        Me.barDockControlTop.Manager = Me.BarMan
        Me.barDockControlTop.Size = New System.Drawing.Size(634, 23)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 383)
        Me.barDockControlBottom.Manager = Me.BarMan
        Me.barDockControlBottom.Size = New System.Drawing.Size(634, 29)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 23)
        Me.barDockControlLeft.Manager = Me.BarMan
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 360)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(634, 23)
        Me.barDockControlRight.Manager = Me.BarMan
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 360)
        '
        'BarButtonItem1
        '
        Me.BarButtonItem1.Caption = "BarButtonItem1"
        Me.BarButtonItem1.Id = 14
        Me.BarButtonItem1.Name = "BarButtonItem1"
        '
        'btnSyncClock
        '
        Me.btnSyncClock.Caption = "Συγχρονισμός ρολογιού με Γ.Γ.Π.Σ."
        Me.btnSyncClock.Id = 42
        Me.btnSyncClock.Name = "btnSyncClock"
        '
        'FileOpen
        '
        Me.FileOpen.FileName = "Select file"
        '
        'DefLookFeel
        '
        Me.DefLookFeel.LookAndFeel.SkinName = "VS2010"
        '
        'Alert
        '
        Me.Alert.AutoFormDelay = 4000
        Me.Alert.ShowPinButton = False
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 412)
        Me.Controls.Add(Me.NAVBAR)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.IconOptions.Icon = CType(resources.GetObject("frmMain.IconOptions.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DevLink V1.19.27"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.NAVBAR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MdiMan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarMan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemRadioGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NAVBAR As DevExpress.XtraNavBar.NavBarControl
    Friend WithEvents barXML As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents MdiMan As DevExpress.XtraTabbedMdi.XtraTabbedMdiManager
    Friend WithEvents btnXmlLoad As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents btnCreateDatabase As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents BarMan As DevExpress.XtraBars.BarManager
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents NavBarItem1 As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents btnFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnExit As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProfil As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents barProfile As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents btnProfileSelect As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents btnProfileEdit As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents FileOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DefLookFeel As DevExpress.LookAndFeel.DefaultLookAndFeel
    Friend WithEvents btnSettings As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnComPort As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDevice As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnCheckComPort As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Alert As DevExpress.XtraBars.Alerter.AlertControl
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnExport As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnHtml As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPdf As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRtf As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnTxt As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnXls As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnXlsX As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents DlgFileSave As System.Windows.Forms.SaveFileDialog
    Friend WithEvents btnManual As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnImportFromFile As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnImportComma As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnPrint As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnCsv As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnLanguage As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemRadioGroup1 As DevExpress.XtraEditors.Repository.RepositoryItemRadioGroup
    Friend WithEvents btnHelp As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnAbout As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnDatabase As DevExpress.XtraBars.BarSubItem
    Friend WithEvents btnExecuteSql As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnBackup As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnRestore As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents chk737 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents btnActivateWebPages As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents barEtiketes As DevExpress.XtraNavBar.NavBarGroup
    Friend WithEvents btnEtiketes As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents btnEtiketesPreview As DevExpress.XtraNavBar.NavBarItem
    Friend WithEvents btnModules As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSyncGGPS As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnUploadSFiles As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSyncClock As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnSendCommand As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents btnProgramKeyboard As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BtnEftPos As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
End Class

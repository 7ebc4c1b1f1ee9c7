<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImages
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip1 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem1 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SuperToolTip2 As DevExpress.Utils.SuperToolTip = New DevExpress.Utils.SuperToolTip()
        Dim ToolTipTitleItem2 As DevExpress.Utils.ToolTipTitleItem = New DevExpress.Utils.ToolTipTitleItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.grpOptions = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.grpPreview = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.grpChoose = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.dlgOpenDirectory = New System.Windows.Forms.FolderBrowserDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.RadioGroup1 = New DevExpress.XtraEditors.RadioGroup()
        Me.Progress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.cmbThesi = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbImagePosition = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.spIntensity = New DevExpress.XtraEditors.TrackBarControl()
        Me.btnAlbumDirectory = New DevExpress.XtraEditors.ButtonEdit()
        Me.btnDownload = New DevExpress.XtraEditors.SimpleButton()
        Me.rdDimensions = New DevExpress.XtraEditors.RadioGroup()
        Me.picPreview1 = New DevExpress.XtraEditors.PictureEdit()
        Me.layImageNo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layAlgorithm = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layImagePos = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layIntensity = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layDimentions = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layPath = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpChoose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Progress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbThesi.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbImagePosition.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spIntensity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAlbumDirectory.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdDimensions.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPreview1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layImageNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layAlgorithm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layImagePos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layIntensity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layDimentions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.RadioGroup1)
        Me.LayoutControl1.Controls.Add(Me.Progress)
        Me.LayoutControl1.Controls.Add(Me.cmbThesi)
        Me.LayoutControl1.Controls.Add(Me.cmbImagePosition)
        Me.LayoutControl1.Controls.Add(Me.spIntensity)
        Me.LayoutControl1.Controls.Add(Me.FlowLayoutPanel1)
        Me.LayoutControl1.Controls.Add(Me.btnAlbumDirectory)
        Me.LayoutControl1.Controls.Add(Me.btnDownload)
        Me.LayoutControl1.Controls.Add(Me.rdDimensions)
        Me.LayoutControl1.Controls.Add(Me.picPreview1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(878, 675)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(18, 67)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(407, 590)
        Me.FlowLayoutPanel1.TabIndex = 11
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.grpOptions, Me.grpPreview, Me.grpChoose, Me.LayoutControlItem5, Me.LayoutControlItem9})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(878, 675)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'grpOptions
        '
        Me.grpOptions.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpOptions.AppearanceGroup.Options.UseFont = True
        Me.grpOptions.CustomizationFormText = "Επιλογές"
        Me.grpOptions.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layImageNo, Me.layAlgorithm, Me.layImagePos, Me.layIntensity, Me.layDimentions})
        Me.grpOptions.Location = New System.Drawing.Point(433, 359)
        Me.grpOptions.Name = "grpOptions"
        Me.grpOptions.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.grpOptions.Size = New System.Drawing.Size(435, 248)
        Me.grpOptions.Text = "Επιλογές"
        '
        'grpPreview
        '
        Me.grpPreview.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpPreview.AppearanceGroup.Options.UseFont = True
        Me.grpPreview.CustomizationFormText = "Προεπισκόπηση"
        Me.grpPreview.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.grpPreview.Location = New System.Drawing.Point(433, 0)
        Me.grpPreview.Name = "grpPreview"
        Me.grpPreview.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.grpPreview.Size = New System.Drawing.Size(435, 359)
        Me.grpPreview.Text = "Προεπισκόπηση"
        '
        'grpChoose
        '
        Me.grpChoose.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpChoose.AppearanceGroup.Options.UseFont = True
        Me.grpChoose.CustomizationFormText = "Επιλογή εικόνας"
        Me.grpChoose.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layPath, Me.LayoutControlItem7})
        Me.grpChoose.Location = New System.Drawing.Point(0, 0)
        Me.grpChoose.Name = "grpChoose"
        Me.grpChoose.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.grpChoose.Size = New System.Drawing.Size(433, 665)
        Me.grpChoose.Text = "Επιλογή εικόνας"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.FlowLayoutPanel1
        Me.LayoutControlItem7.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem7.Size = New System.Drawing.Size(417, 600)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        Me.BackgroundWorker1.WorkerSupportsCancellation = True
        '
        'RadioGroup1
        '
        Me.RadioGroup1.EditValue = "0"
        Me.RadioGroup1.Location = New System.Drawing.Point(542, 419)
        Me.RadioGroup1.Name = "RadioGroup1"
        Me.RadioGroup1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem("0", "Floyd Steinberg"), New DevExpress.XtraEditors.Controls.RadioGroupItem("1", "Burkes"), New DevExpress.XtraEditors.Controls.RadioGroupItem("2", "Jarvis Judice Nink"), New DevExpress.XtraEditors.Controls.RadioGroupItem("3", "Stucki"), New DevExpress.XtraEditors.Controls.RadioGroupItem("4", "Sierra 3"), New DevExpress.XtraEditors.Controls.RadioGroupItem("5", "Sierra 2"), New DevExpress.XtraEditors.Controls.RadioGroupItem("6", "Sierra Lite"), New DevExpress.XtraEditors.Controls.RadioGroupItem("7", "Atkinson"), New DevExpress.XtraEditors.Controls.RadioGroupItem("8", "Random")})
        Me.RadioGroup1.Size = New System.Drawing.Size(318, 95)
        Me.RadioGroup1.StyleController = Me.LayoutControl1
        Me.RadioGroup1.TabIndex = 18
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(443, 617)
        Me.Progress.Name = "Progress"
        Me.Progress.Properties.ShowTitle = True
        Me.Progress.Size = New System.Drawing.Size(425, 16)
        Me.Progress.StyleController = Me.LayoutControl1
        Me.Progress.TabIndex = 15
        '
        'cmbThesi
        '
        Me.cmbThesi.Location = New System.Drawing.Point(751, 579)
        Me.cmbThesi.Name = "cmbThesi"
        Me.cmbThesi.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbThesi.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbThesi.Size = New System.Drawing.Size(109, 20)
        Me.cmbThesi.StyleController = Me.LayoutControl1
        Me.cmbThesi.TabIndex = 14
        '
        'cmbImagePosition
        '
        Me.cmbImagePosition.EditValue = "1"
        Me.cmbImagePosition.Location = New System.Drawing.Point(542, 579)
        Me.cmbImagePosition.Name = "cmbImagePosition"
        Me.cmbImagePosition.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbImagePosition.Properties.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.cmbImagePosition.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbImagePosition.Size = New System.Drawing.Size(108, 20)
        Me.cmbImagePosition.StyleController = Me.LayoutControl1
        Me.cmbImagePosition.TabIndex = 13
        '
        'spIntensity
        '
        Me.spIntensity.EditValue = 50
        Me.spIntensity.Location = New System.Drawing.Point(542, 524)
        Me.spIntensity.Name = "spIntensity"
        Me.spIntensity.Properties.Maximum = 255
        Me.spIntensity.Properties.Minimum = 1
        Me.spIntensity.Properties.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.spIntensity.Size = New System.Drawing.Size(318, 45)
        Me.spIntensity.StyleController = Me.LayoutControl1
        Me.spIntensity.TabIndex = 9
        Me.spIntensity.Value = 50
        '
        'btnAlbumDirectory
        '
        Me.btnAlbumDirectory.Location = New System.Drawing.Point(109, 37)
        Me.btnAlbumDirectory.Name = "btnAlbumDirectory"
        ToolTipTitleItem1.Text = "Επιλογή εικόνων"
        SuperToolTip1.Items.Add(ToolTipTitleItem1)
        ToolTipTitleItem2.Text = "Ανανέωση εικόνων"
        SuperToolTip2.Items.Add(ToolTipTitleItem2)
        Me.btnAlbumDirectory.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, SuperToolTip1, DevExpress.Utils.ToolTipAnchor.[Default]), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, SuperToolTip2, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.btnAlbumDirectory.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.btnAlbumDirectory.Size = New System.Drawing.Size(316, 20)
        Me.btnAlbumDirectory.StyleController = Me.LayoutControl1
        Me.btnAlbumDirectory.TabIndex = 4
        '
        'btnDownload
        '
        Me.btnDownload.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnDownload.Appearance.Options.UseFont = True
        Me.btnDownload.ImageOptions.Image = My.Resources.Resources.down
        Me.btnDownload.Location = New System.Drawing.Point(443, 643)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(425, 22)
        Me.btnDownload.StyleController = Me.LayoutControl1
        Me.btnDownload.TabIndex = 8
        Me.btnDownload.Text = "Download to device"
        '
        'rdDimensions
        '
        Me.rdDimensions.Location = New System.Drawing.Point(542, 396)
        Me.rdDimensions.Name = "rdDimensions"
        Me.rdDimensions.Size = New System.Drawing.Size(318, 13)
        Me.rdDimensions.StyleController = Me.LayoutControl1
        Me.rdDimensions.TabIndex = 7
        '
        'picPreview1
        '
        Me.picPreview1.Location = New System.Drawing.Point(451, 37)
        Me.picPreview1.Name = "picPreview1"
        Me.picPreview1.Size = New System.Drawing.Size(409, 314)
        Me.picPreview1.StyleController = Me.LayoutControl1
        Me.picPreview1.TabIndex = 6
        '
        'layImageNo
        '
        Me.layImageNo.Control = Me.cmbImagePosition
        Me.layImageNo.CustomizationFormText = "Θέση εικονιδίου"
        Me.layImageNo.Location = New System.Drawing.Point(0, 183)
        Me.layImageNo.Name = "layImageNo"
        Me.layImageNo.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layImageNo.Size = New System.Drawing.Size(209, 30)
        Me.layImageNo.Text = "Αριθμός εικόνας"
        Me.layImageNo.TextSize = New System.Drawing.Size(87, 13)
        '
        'layAlgorithm
        '
        Me.layAlgorithm.Control = Me.RadioGroup1
        Me.layAlgorithm.Location = New System.Drawing.Point(0, 23)
        Me.layAlgorithm.Name = "layAlgorithm"
        Me.layAlgorithm.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layAlgorithm.Size = New System.Drawing.Size(419, 105)
        Me.layAlgorithm.Text = "Αλγόριθμος"
        Me.layAlgorithm.TextSize = New System.Drawing.Size(87, 13)
        '
        'layImagePos
        '
        Me.layImagePos.Control = Me.cmbThesi
        Me.layImagePos.CustomizationFormText = "Θέση εικόνας"
        Me.layImagePos.Location = New System.Drawing.Point(209, 183)
        Me.layImagePos.Name = "layImagePos"
        Me.layImagePos.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layImagePos.Size = New System.Drawing.Size(210, 30)
        Me.layImagePos.Text = "Θέση εικόνας"
        Me.layImagePos.TextSize = New System.Drawing.Size(87, 13)
        '
        'layIntensity
        '
        Me.layIntensity.Control = Me.spIntensity
        Me.layIntensity.CustomizationFormText = "Ένταση"
        Me.layIntensity.Location = New System.Drawing.Point(0, 128)
        Me.layIntensity.Name = "layIntensity"
        Me.layIntensity.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layIntensity.Size = New System.Drawing.Size(419, 55)
        Me.layIntensity.Text = "Ένταση"
        Me.layIntensity.TextSize = New System.Drawing.Size(87, 13)
        '
        'layDimentions
        '
        Me.layDimentions.Control = Me.rdDimensions
        Me.layDimentions.CustomizationFormText = "Διαστάσεις"
        Me.layDimentions.Location = New System.Drawing.Point(0, 0)
        Me.layDimentions.Name = "layDimentions"
        Me.layDimentions.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layDimentions.Size = New System.Drawing.Size(419, 23)
        Me.layDimentions.Text = "Διαστάσεις"
        Me.layDimentions.TextSize = New System.Drawing.Size(87, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.picPreview1
        Me.LayoutControlItem3.CustomizationFormText = "Εικόνα 2"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(419, 324)
        Me.LayoutControlItem3.Text = "Εικόνα 2"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'layPath
        '
        Me.layPath.Control = Me.btnAlbumDirectory
        Me.layPath.CustomizationFormText = "Διαδρομή εικόνων"
        Me.layPath.Location = New System.Drawing.Point(0, 0)
        Me.layPath.Name = "layPath"
        Me.layPath.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layPath.Size = New System.Drawing.Size(417, 30)
        Me.layPath.Text = "Διαδρομή εικόνων"
        Me.layPath.TextSize = New System.Drawing.Size(87, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnDownload
        Me.LayoutControlItem5.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem5.Location = New System.Drawing.Point(433, 633)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem5.Size = New System.Drawing.Size(435, 32)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.Progress
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(433, 607)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem9.Size = New System.Drawing.Size(435, 26)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'frmImages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 675)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "frmImages"
        Me.Text = "frmImages"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpChoose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadioGroup1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Progress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbThesi.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbImagePosition.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spIntensity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAlbumDirectory.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdDimensions.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPreview1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layImageNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layAlgorithm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layImagePos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layIntensity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layDimentions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents picPreview1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents rdDimensions As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents layDimentions As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnDownload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents spIntensity As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents layIntensity As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grpOptions As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnAlbumDirectory As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents grpPreview As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents grpChoose As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents dlgOpenDirectory As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmbImagePosition As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents layImageNo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layPath As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbThesi As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents layImagePos As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Progress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents layAlgorithm As DevExpress.XtraLayout.LayoutControlItem
End Class

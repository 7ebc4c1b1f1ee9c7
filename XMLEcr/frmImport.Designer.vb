<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImport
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbLook = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.Progress = New DevExpress.XtraEditors.ProgressBarControl()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.LayoutControl3 = New DevExpress.XtraLayout.LayoutControl()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.pan = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.cmbReplaceChar = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.cmbEncoding = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkOnomasies = New DevExpress.XtraEditors.CheckEdit()
        Me.btnInsert = New DevExpress.XtraEditors.SimpleButton()
        Me.cmbComma = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnImport = New DevExpress.XtraEditors.ButtonEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.grpArxeio = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.layChooseFile = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.grpEpiloges = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.layXaraktiras = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layEncoding = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layFirstContains = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layReplaceChar = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.FileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.cmbLook.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Progress.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl3.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbReplaceChar.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbEncoding.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkOnomasies.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbComma.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpArxeio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layChooseFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpEpiloges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layXaraktiras, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layEncoding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layFirstContains, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layReplaceChar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.cmbLook)
        Me.LayoutControl1.Controls.Add(Me.Progress)
        Me.LayoutControl1.Controls.Add(Me.SplitContainerControl1)
        Me.LayoutControl1.Controls.Add(Me.cmbReplaceChar)
        Me.LayoutControl1.Controls.Add(Me.cmbEncoding)
        Me.LayoutControl1.Controls.Add(Me.chkOnomasies)
        Me.LayoutControl1.Controls.Add(Me.btnInsert)
        Me.LayoutControl1.Controls.Add(Me.cmbComma)
        Me.LayoutControl1.Controls.Add(Me.btnImport)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(770, 556)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'cmbLook
        '
        Me.cmbLook.Location = New System.Drawing.Point(241, 39)
        Me.cmbLook.Name = "cmbLook"
        Me.cmbLook.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbLook.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbLook.Size = New System.Drawing.Size(131, 20)
        Me.cmbLook.StyleController = Me.LayoutControl1
        Me.cmbLook.TabIndex = 15
        '
        'Progress
        '
        Me.Progress.Location = New System.Drawing.Point(10, 524)
        Me.Progress.Name = "Progress"
        Me.Progress.Properties.ShowTitle = True
        Me.Progress.Size = New System.Drawing.Size(676, 22)
        Me.Progress.StyleController = Me.LayoutControl1
        Me.Progress.TabIndex = 14
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(7, 164)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.GridControl1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.LayoutControl3)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(756, 353)
        Me.SplitContainerControl1.SplitterPosition = 256
        Me.SplitContainerControl1.TabIndex = 13
        Me.SplitContainerControl1.Text = "SplitContainerControl1"
        '
        'GridControl1
        '
        Me.GridControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControl1.Location = New System.Drawing.Point(0, 0)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(756, 256)
        Me.GridControl1.TabIndex = 6
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsView.EnableAppearanceEvenRow = True
        Me.GridView1.OptionsView.EnableAppearanceOddRow = True
        Me.GridView1.OptionsView.ShowGroupPanel = False
        '
        'LayoutControl3
        '
        Me.LayoutControl3.Controls.Add(Me.LayoutControl2)
        Me.LayoutControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl3.Name = "LayoutControl3"
        Me.LayoutControl3.Root = Me.LayoutControlGroup4
        Me.LayoutControl3.Size = New System.Drawing.Size(756, 87)
        Me.LayoutControl3.TabIndex = 8
        Me.LayoutControl3.Text = "LayoutControl3"
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Location = New System.Drawing.Point(2, 2)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.pan
        Me.LayoutControl2.Size = New System.Drawing.Size(752, 83)
        Me.LayoutControl2.TabIndex = 7
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'pan
        '
        Me.pan.CustomizationFormText = "pan"
        Me.pan.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.pan.GroupBordersVisible = False
        Me.pan.Name = "pan"
        Me.pan.Size = New System.Drawing.Size(752, 83)
        Me.pan.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.CustomizationFormText = "LayoutControlGroup4"
        Me.LayoutControlGroup4.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup4.GroupBordersVisible = False
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(756, 87)
        Me.LayoutControlGroup4.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.LayoutControl2
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(756, 87)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'cmbReplaceChar
        '
        Me.cmbReplaceChar.EditValue = "-"
        Me.cmbReplaceChar.Location = New System.Drawing.Point(621, 99)
        Me.cmbReplaceChar.Name = "cmbReplaceChar"
        Me.cmbReplaceChar.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbReplaceChar.Properties.Items.AddRange(New Object() {" ", "-", "#"})
        Me.cmbReplaceChar.Size = New System.Drawing.Size(131, 20)
        Me.cmbReplaceChar.StyleController = Me.LayoutControl1
        Me.cmbReplaceChar.TabIndex = 12
        '
        'cmbEncoding
        '
        Me.cmbEncoding.EditValue = "1253"
        Me.cmbEncoding.Location = New System.Drawing.Point(621, 69)
        Me.cmbEncoding.Name = "cmbEncoding"
        Me.cmbEncoding.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbEncoding.Properties.Items.AddRange(New Object() {"1253", "737", "1250"})
        Me.cmbEncoding.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cmbEncoding.Size = New System.Drawing.Size(131, 20)
        Me.cmbEncoding.StyleController = Me.LayoutControl1
        Me.cmbEncoding.TabIndex = 11
        '
        'chkOnomasies
        '
        Me.chkOnomasies.Location = New System.Drawing.Point(621, 129)
        Me.chkOnomasies.Name = "chkOnomasies"
        Me.chkOnomasies.Properties.Caption = ""
        Me.chkOnomasies.Size = New System.Drawing.Size(131, 20)
        Me.chkOnomasies.StyleController = Me.LayoutControl1
        Me.chkOnomasies.TabIndex = 10
        '
        'btnInsert
        '
        Me.btnInsert.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnInsert.Appearance.Options.UseFont = True
        Me.btnInsert.Location = New System.Drawing.Point(696, 524)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(64, 22)
        Me.btnInsert.StyleController = Me.LayoutControl1
        Me.btnInsert.TabIndex = 8
        Me.btnInsert.Text = "Εισαγωγή"
        '
        'cmbComma
        '
        Me.cmbComma.EditValue = ";"
        Me.cmbComma.Location = New System.Drawing.Point(621, 39)
        Me.cmbComma.Name = "cmbComma"
        Me.cmbComma.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbComma.Properties.Items.AddRange(New Object() {";", "|", "."})
        Me.cmbComma.Size = New System.Drawing.Size(131, 20)
        Me.cmbComma.StyleController = Me.LayoutControl1
        Me.cmbComma.TabIndex = 9
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(241, 69)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.btnImport.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.btnImport.Size = New System.Drawing.Size(131, 20)
        Me.btnImport.StyleController = Me.LayoutControl1
        Me.btnImport.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem9, Me.grpArxeio, Me.grpEpiloges, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(770, 556)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SplitContainerControl1
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 157)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(760, 357)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'grpArxeio
        '
        Me.grpArxeio.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpArxeio.AppearanceGroup.Options.UseFont = True
        Me.grpArxeio.CustomizationFormText = "Αρχείο"
        Me.grpArxeio.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layChooseFile, Me.LayoutControlItem4})
        Me.grpArxeio.Location = New System.Drawing.Point(0, 0)
        Me.grpArxeio.Name = "grpArxeio"
        Me.grpArxeio.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.grpArxeio.Size = New System.Drawing.Size(380, 157)
        Me.grpArxeio.Text = "Αρχείο"
        '
        'layChooseFile
        '
        Me.layChooseFile.Control = Me.btnImport
        Me.layChooseFile.CustomizationFormText = "Επιλογή αρχείου"
        Me.layChooseFile.Location = New System.Drawing.Point(0, 30)
        Me.layChooseFile.Name = "layChooseFile"
        Me.layChooseFile.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layChooseFile.Size = New System.Drawing.Size(364, 90)
        Me.layChooseFile.Text = "Επιλογή αρχείου"
        Me.layChooseFile.TextSize = New System.Drawing.Size(211, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.cmbLook
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(364, 30)
        Me.LayoutControlItem4.Text = "Πίνακας"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(211, 13)
        '
        'grpEpiloges
        '
        Me.grpEpiloges.AppearanceGroup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpEpiloges.AppearanceGroup.Options.UseFont = True
        Me.grpEpiloges.CustomizationFormText = "Επιλογές"
        Me.grpEpiloges.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layXaraktiras, Me.layEncoding, Me.layFirstContains, Me.layReplaceChar})
        Me.grpEpiloges.Location = New System.Drawing.Point(380, 0)
        Me.grpEpiloges.Name = "grpEpiloges"
        Me.grpEpiloges.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.grpEpiloges.Size = New System.Drawing.Size(380, 157)
        Me.grpEpiloges.Text = "Επιλογές"
        '
        'layXaraktiras
        '
        Me.layXaraktiras.Control = Me.cmbComma
        Me.layXaraktiras.CustomizationFormText = "Χαρακτήρας διαχωρισμού"
        Me.layXaraktiras.Location = New System.Drawing.Point(0, 0)
        Me.layXaraktiras.Name = "layXaraktiras"
        Me.layXaraktiras.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layXaraktiras.Size = New System.Drawing.Size(364, 30)
        Me.layXaraktiras.Text = "Χαρακτήρας διαχωρισμού"
        Me.layXaraktiras.TextSize = New System.Drawing.Size(211, 13)
        Me.layXaraktiras.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'layEncoding
        '
        Me.layEncoding.Control = Me.cmbEncoding
        Me.layEncoding.CustomizationFormText = "Encoding"
        Me.layEncoding.Location = New System.Drawing.Point(0, 30)
        Me.layEncoding.Name = "layEncoding"
        Me.layEncoding.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layEncoding.Size = New System.Drawing.Size(364, 30)
        Me.layEncoding.Text = "Κωδικοποίηση αρχείου"
        Me.layEncoding.TextSize = New System.Drawing.Size(211, 13)
        '
        'layFirstContains
        '
        Me.layFirstContains.Control = Me.chkOnomasies
        Me.layFirstContains.CustomizationFormText = "Η πρώτη γραμμή περιέχει ονομασίες στηλών"
        Me.layFirstContains.Location = New System.Drawing.Point(0, 90)
        Me.layFirstContains.Name = "layFirstContains"
        Me.layFirstContains.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layFirstContains.Size = New System.Drawing.Size(364, 30)
        Me.layFirstContains.Text = "Η πρώτη γραμμή περιέχει ονομασίες στηλών"
        Me.layFirstContains.TextSize = New System.Drawing.Size(211, 13)
        '
        'layReplaceChar
        '
        Me.layReplaceChar.Control = Me.cmbReplaceChar
        Me.layReplaceChar.CustomizationFormText = "Χαρακτήρας αντικατάστασης"
        Me.layReplaceChar.Location = New System.Drawing.Point(0, 60)
        Me.layReplaceChar.Name = "layReplaceChar"
        Me.layReplaceChar.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layReplaceChar.Size = New System.Drawing.Size(364, 30)
        Me.layReplaceChar.Text = "Χαρακτήρας αντικατάστασης"
        Me.layReplaceChar.TextSize = New System.Drawing.Size(211, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.Progress
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 514)
        Me.LayoutControlItem1.MinSize = New System.Drawing.Size(54, 16)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(686, 32)
        Me.LayoutControlItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnInsert
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(686, 514)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(74, 32)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(74, 32)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(74, 32)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'BackgroundWorker1
        '
        Me.BackgroundWorker1.WorkerReportsProgress = True
        '
        'frmImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(770, 556)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "frmImport"
        Me.Text = "frmImport"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.cmbLook.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Progress.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbReplaceChar.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbEncoding.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkOnomasies.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbComma.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpArxeio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layChooseFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpEpiloges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layXaraktiras, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layEncoding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layFirstContains, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layReplaceChar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnImport As DevExpress.XtraEditors.ButtonEdit
    Friend WithEvents FileDlg As OpenFileDialog
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents pan As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents layChooseFile As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnInsert As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmbComma As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents layXaraktiras As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkOnomasies As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents layFirstContains As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents cmbEncoding As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents layEncoding As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents grpEpiloges As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents grpArxeio As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents cmbReplaceChar As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents layReplaceChar As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControl3 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Progress As DevExpress.XtraEditors.ProgressBarControl
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents cmbLook As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
End Class

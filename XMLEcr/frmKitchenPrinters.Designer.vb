<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKitchenPrinters
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.XtraTabControl1 = New DevExpress.XtraTab.XtraTabControl()
        Me.XtraTabPage1 = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl2 = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbSerialCutterType = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
        Me.spSerialFeedLines = New DevExpress.XtraEditors.SpinEdit()
        Me.spSerialCpl = New DevExpress.XtraEditors.SpinEdit()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.XtraTabPage2 = New DevExpress.XtraTab.XtraTabPage()
        Me.LayoutControl3 = New DevExpress.XtraLayout.LayoutControl()
        Me.chkActEth1 = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit4 = New DevExpress.XtraEditors.SpinEdit()
        Me.txtEthIp1 = New DevExpress.XtraEditors.TextEdit()
        Me.txtEthDescr1 = New DevExpress.XtraEditors.TextEdit()
        Me.spEthCharsPerLine1 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit2 = New DevExpress.XtraEditors.SpinEdit()
        Me.chkEthCutterType1 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkEthActCutter1 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkActEth2 = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit6 = New DevExpress.XtraEditors.SpinEdit()
        Me.txtEthIp2 = New DevExpress.XtraEditors.TextEdit()
        Me.spEthCharsPerLine2 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit5 = New DevExpress.XtraEditors.SpinEdit()
        Me.txtEthDescr2 = New DevExpress.XtraEditors.TextEdit()
        Me.chkEthActCutter2 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEthCutterType2 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkActEth3 = New DevExpress.XtraEditors.CheckEdit()
        Me.SpinEdit9 = New DevExpress.XtraEditors.SpinEdit()
        Me.txtEthIp3 = New DevExpress.XtraEditors.TextEdit()
        Me.spEthCharsPerLine3 = New DevExpress.XtraEditors.SpinEdit()
        Me.SpinEdit8 = New DevExpress.XtraEditors.SpinEdit()
        Me.txtEthDescr3 = New DevExpress.XtraEditors.TextEdit()
        Me.chkEthActCutter3 = New DevExpress.XtraEditors.CheckEdit()
        Me.chkEthCutterType3 = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnWrite = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRead = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabControl1.SuspendLayout()
        Me.XtraTabPage1.SuspendLayout()
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl2.SuspendLayout()
        CType(Me.cmbSerialCutterType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spSerialFeedLines.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spSerialCpl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.XtraTabPage2.SuspendLayout()
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl3.SuspendLayout()
        CType(Me.chkActEth1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEthIp1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEthDescr1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spEthCharsPerLine1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEthCutterType1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEthActCutter1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActEth2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEthIp2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spEthCharsPerLine2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEthDescr2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEthActCutter2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEthCutterType2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkActEth3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEthIp3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spEthCharsPerLine3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SpinEdit8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEthDescr3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEthActCutter3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEthCutterType3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'XtraTabControl1
        '
        Me.XtraTabControl1.Location = New System.Drawing.Point(12, 12)
        Me.XtraTabControl1.Name = "XtraTabControl1"
        Me.XtraTabControl1.SelectedTabPage = Me.XtraTabPage1
        Me.XtraTabControl1.Size = New System.Drawing.Size(760, 530)
        Me.XtraTabControl1.TabIndex = 0
        Me.XtraTabControl1.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.XtraTabPage1, Me.XtraTabPage2})
        '
        'XtraTabPage1
        '
        Me.XtraTabPage1.Controls.Add(Me.LayoutControl2)
        Me.XtraTabPage1.Name = "XtraTabPage1"
        Me.XtraTabPage1.Size = New System.Drawing.Size(758, 497)
        Me.XtraTabPage1.Text = "Serial"
        '
        'LayoutControl2
        '
        Me.LayoutControl2.Controls.Add(Me.cmbSerialCutterType)
        Me.LayoutControl2.Controls.Add(Me.CheckEdit1)
        Me.LayoutControl2.Controls.Add(Me.spSerialFeedLines)
        Me.LayoutControl2.Controls.Add(Me.spSerialCpl)
        Me.LayoutControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl2.Name = "LayoutControl2"
        Me.LayoutControl2.Root = Me.LayoutControlGroup2
        Me.LayoutControl2.Size = New System.Drawing.Size(758, 497)
        Me.LayoutControl2.TabIndex = 0
        Me.LayoutControl2.Text = "LayoutControl2"
        '
        'cmbSerialCutterType
        '
        Me.cmbSerialCutterType.EditValue = "Full"
        Me.cmbSerialCutterType.Location = New System.Drawing.Point(115, 123)
        Me.cmbSerialCutterType.Name = "cmbSerialCutterType"
        Me.cmbSerialCutterType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cmbSerialCutterType.Properties.Items.AddRange(New Object() {"Full", "Partial"})
        Me.cmbSerialCutterType.Size = New System.Drawing.Size(169, 20)
        Me.cmbSerialCutterType.StyleController = Me.LayoutControl2
        Me.cmbSerialCutterType.TabIndex = 8
        '
        'CheckEdit1
        '
        Me.CheckEdit1.Location = New System.Drawing.Point(115, 34)
        Me.CheckEdit1.Name = "CheckEdit1"
        Me.CheckEdit1.Properties.Caption = ""
        Me.CheckEdit1.Size = New System.Drawing.Size(169, 19)
        Me.CheckEdit1.StyleController = Me.LayoutControl2
        Me.CheckEdit1.TabIndex = 7
        '
        'spSerialFeedLines
        '
        Me.spSerialFeedLines.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.spSerialFeedLines.Location = New System.Drawing.Point(115, 93)
        Me.spSerialFeedLines.Name = "spSerialFeedLines"
        Me.spSerialFeedLines.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spSerialFeedLines.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.spSerialFeedLines.Size = New System.Drawing.Size(169, 20)
        Me.spSerialFeedLines.StyleController = Me.LayoutControl2
        Me.spSerialFeedLines.TabIndex = 5
        '
        'spSerialCpl
        '
        Me.spSerialCpl.EditValue = New Decimal(New Integer() {48, 0, 0, 0})
        Me.spSerialCpl.Location = New System.Drawing.Point(115, 63)
        Me.spSerialCpl.Name = "spSerialCpl"
        Me.spSerialCpl.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spSerialCpl.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.spSerialCpl.Properties.MinValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.spSerialCpl.Size = New System.Drawing.Size(169, 20)
        Me.spSerialCpl.StyleController = Me.LayoutControl2
        Me.spSerialCpl.TabIndex = 4
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup5})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "Root"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(758, 497)
        Me.LayoutControlGroup2.TextVisible = False
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.EmptySpaceItem2, Me.EmptySpaceItem1, Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem4, Me.EmptySpaceItem3})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(748, 487)
        Me.LayoutControlGroup5.Spacing = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup5.Text = "Serial printer #1"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.CheckEdit1
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem7.Size = New System.Drawing.Size(273, 29)
        Me.LayoutControlItem7.Text = "Active Cutter"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(91, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(273, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(453, 428)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 119)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(273, 309)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.cmbSerialCutterType
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 89)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem6.Size = New System.Drawing.Size(273, 30)
        Me.LayoutControlItem6.Text = "Cutter Type"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.spSerialFeedLines
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 59)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem5.Size = New System.Drawing.Size(273, 30)
        Me.LayoutControlItem5.Text = "Feed Lines"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.spSerialCpl
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 29)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(273, 30)
        Me.LayoutControlItem4.Text = "Characters per line"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(91, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 428)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(726, 24)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'XtraTabPage2
        '
        Me.XtraTabPage2.Controls.Add(Me.LayoutControl3)
        Me.XtraTabPage2.Name = "XtraTabPage2"
        Me.XtraTabPage2.Size = New System.Drawing.Size(754, 502)
        Me.XtraTabPage2.Text = "Ethernet"
        '
        'LayoutControl3
        '
        Me.LayoutControl3.Controls.Add(Me.chkActEth1)
        Me.LayoutControl3.Controls.Add(Me.SpinEdit4)
        Me.LayoutControl3.Controls.Add(Me.txtEthIp1)
        Me.LayoutControl3.Controls.Add(Me.txtEthDescr1)
        Me.LayoutControl3.Controls.Add(Me.spEthCharsPerLine1)
        Me.LayoutControl3.Controls.Add(Me.SpinEdit2)
        Me.LayoutControl3.Controls.Add(Me.chkEthCutterType1)
        Me.LayoutControl3.Controls.Add(Me.chkEthActCutter1)
        Me.LayoutControl3.Controls.Add(Me.chkActEth2)
        Me.LayoutControl3.Controls.Add(Me.SpinEdit6)
        Me.LayoutControl3.Controls.Add(Me.txtEthIp2)
        Me.LayoutControl3.Controls.Add(Me.spEthCharsPerLine2)
        Me.LayoutControl3.Controls.Add(Me.SpinEdit5)
        Me.LayoutControl3.Controls.Add(Me.txtEthDescr2)
        Me.LayoutControl3.Controls.Add(Me.chkEthActCutter2)
        Me.LayoutControl3.Controls.Add(Me.chkEthCutterType2)
        Me.LayoutControl3.Controls.Add(Me.chkActEth3)
        Me.LayoutControl3.Controls.Add(Me.SpinEdit9)
        Me.LayoutControl3.Controls.Add(Me.txtEthIp3)
        Me.LayoutControl3.Controls.Add(Me.spEthCharsPerLine3)
        Me.LayoutControl3.Controls.Add(Me.SpinEdit8)
        Me.LayoutControl3.Controls.Add(Me.txtEthDescr3)
        Me.LayoutControl3.Controls.Add(Me.chkEthActCutter3)
        Me.LayoutControl3.Controls.Add(Me.chkEthCutterType3)
        Me.LayoutControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl3.Name = "LayoutControl3"
        Me.LayoutControl3.Root = Me.LayoutControlGroup3
        Me.LayoutControl3.Size = New System.Drawing.Size(754, 502)
        Me.LayoutControl3.TabIndex = 0
        Me.LayoutControl3.Text = "LayoutControl3"
        '
        'chkActEth1
        '
        Me.chkActEth1.Location = New System.Drawing.Point(21, 34)
        Me.chkActEth1.Name = "chkActEth1"
        Me.chkActEth1.Properties.Caption = "Active"
        Me.chkActEth1.Size = New System.Drawing.Size(350, 19)
        Me.chkActEth1.StyleController = Me.LayoutControl3
        Me.chkActEth1.TabIndex = 12
        '
        'SpinEdit4
        '
        Me.SpinEdit4.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit4.Location = New System.Drawing.Point(475, 64)
        Me.SpinEdit4.Name = "SpinEdit4"
        Me.SpinEdit4.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinEdit4.Size = New System.Drawing.Size(258, 20)
        Me.SpinEdit4.StyleController = Me.LayoutControl3
        Me.SpinEdit4.TabIndex = 11
        '
        'txtEthIp1
        '
        Me.txtEthIp1.Location = New System.Drawing.Point(115, 64)
        Me.txtEthIp1.Name = "txtEthIp1"
        Me.txtEthIp1.Properties.Mask.EditMask = "^(([0-9]|[1-9][0-9]|1[0-9]{2}|2[0-4][0-9]|25[0-5])\.){3}([0-9]|[1-9][0-9]|1[0-9]" & _
    "{2}|2[0-4][0-9]|25[0-5])$"
        Me.txtEthIp1.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEthIp1.Size = New System.Drawing.Size(256, 20)
        Me.txtEthIp1.StyleController = Me.LayoutControl3
        Me.txtEthIp1.TabIndex = 10
        '
        'txtEthDescr1
        '
        Me.txtEthDescr1.Location = New System.Drawing.Point(475, 34)
        Me.txtEthDescr1.Name = "txtEthDescr1"
        Me.txtEthDescr1.Properties.MaxLength = 20
        Me.txtEthDescr1.Size = New System.Drawing.Size(258, 20)
        Me.txtEthDescr1.StyleController = Me.LayoutControl3
        Me.txtEthDescr1.TabIndex = 9
        '
        'spEthCharsPerLine1
        '
        Me.spEthCharsPerLine1.EditValue = New Decimal(New Integer() {48, 0, 0, 0})
        Me.spEthCharsPerLine1.Location = New System.Drawing.Point(115, 94)
        Me.spEthCharsPerLine1.Name = "spEthCharsPerLine1"
        Me.spEthCharsPerLine1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spEthCharsPerLine1.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.spEthCharsPerLine1.Properties.MinValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.spEthCharsPerLine1.Size = New System.Drawing.Size(256, 20)
        Me.spEthCharsPerLine1.StyleController = Me.LayoutControl3
        Me.spEthCharsPerLine1.TabIndex = 4
        '
        'SpinEdit2
        '
        Me.SpinEdit2.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit2.Location = New System.Drawing.Point(475, 94)
        Me.SpinEdit2.Name = "SpinEdit2"
        Me.SpinEdit2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinEdit2.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SpinEdit2.Size = New System.Drawing.Size(258, 20)
        Me.SpinEdit2.StyleController = Me.LayoutControl3
        Me.SpinEdit2.TabIndex = 5
        '
        'chkEthCutterType1
        '
        Me.chkEthCutterType1.EditValue = "Full"
        Me.chkEthCutterType1.Location = New System.Drawing.Point(475, 124)
        Me.chkEthCutterType1.Name = "chkEthCutterType1"
        Me.chkEthCutterType1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkEthCutterType1.Properties.Items.AddRange(New Object() {"Full", "Partial"})
        Me.chkEthCutterType1.Size = New System.Drawing.Size(258, 20)
        Me.chkEthCutterType1.StyleController = Me.LayoutControl3
        Me.chkEthCutterType1.TabIndex = 8
        '
        'chkEthActCutter1
        '
        Me.chkEthActCutter1.Location = New System.Drawing.Point(115, 124)
        Me.chkEthActCutter1.Name = "chkEthActCutter1"
        Me.chkEthActCutter1.Properties.Caption = ""
        Me.chkEthActCutter1.Size = New System.Drawing.Size(256, 19)
        Me.chkEthActCutter1.StyleController = Me.LayoutControl3
        Me.chkEthActCutter1.TabIndex = 7
        '
        'chkActEth2
        '
        Me.chkActEth2.Location = New System.Drawing.Point(21, 189)
        Me.chkActEth2.Name = "chkActEth2"
        Me.chkActEth2.Properties.Caption = "Active"
        Me.chkActEth2.Size = New System.Drawing.Size(350, 19)
        Me.chkActEth2.StyleController = Me.LayoutControl3
        Me.chkActEth2.TabIndex = 12
        '
        'SpinEdit6
        '
        Me.SpinEdit6.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit6.Location = New System.Drawing.Point(475, 219)
        Me.SpinEdit6.Name = "SpinEdit6"
        Me.SpinEdit6.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinEdit6.Size = New System.Drawing.Size(258, 20)
        Me.SpinEdit6.StyleController = Me.LayoutControl3
        Me.SpinEdit6.TabIndex = 11
        '
        'txtEthIp2
        '
        Me.txtEthIp2.Location = New System.Drawing.Point(115, 219)
        Me.txtEthIp2.Name = "txtEthIp2"
        Me.txtEthIp2.Properties.Mask.EditMask = "^(([0-9]|[1-9][0-9]|1[0-9]{2}|2[0-4][0-9]|25[0-5])\.){3}([0-9]|[1-9][0-9]|1[0-9]" & _
    "{2}|2[0-4][0-9]|25[0-5])$"
        Me.txtEthIp2.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEthIp2.Size = New System.Drawing.Size(256, 20)
        Me.txtEthIp2.StyleController = Me.LayoutControl3
        Me.txtEthIp2.TabIndex = 10
        '
        'spEthCharsPerLine2
        '
        Me.spEthCharsPerLine2.EditValue = New Decimal(New Integer() {48, 0, 0, 0})
        Me.spEthCharsPerLine2.Location = New System.Drawing.Point(115, 249)
        Me.spEthCharsPerLine2.Name = "spEthCharsPerLine2"
        Me.spEthCharsPerLine2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spEthCharsPerLine2.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.spEthCharsPerLine2.Properties.MinValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.spEthCharsPerLine2.Size = New System.Drawing.Size(256, 20)
        Me.spEthCharsPerLine2.StyleController = Me.LayoutControl3
        Me.spEthCharsPerLine2.TabIndex = 4
        '
        'SpinEdit5
        '
        Me.SpinEdit5.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit5.Location = New System.Drawing.Point(475, 249)
        Me.SpinEdit5.Name = "SpinEdit5"
        Me.SpinEdit5.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinEdit5.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SpinEdit5.Size = New System.Drawing.Size(258, 20)
        Me.SpinEdit5.StyleController = Me.LayoutControl3
        Me.SpinEdit5.TabIndex = 5
        '
        'txtEthDescr2
        '
        Me.txtEthDescr2.Location = New System.Drawing.Point(475, 189)
        Me.txtEthDescr2.Name = "txtEthDescr2"
        Me.txtEthDescr2.Properties.MaxLength = 20
        Me.txtEthDescr2.Size = New System.Drawing.Size(258, 20)
        Me.txtEthDescr2.StyleController = Me.LayoutControl3
        Me.txtEthDescr2.TabIndex = 9
        '
        'chkEthActCutter2
        '
        Me.chkEthActCutter2.Location = New System.Drawing.Point(115, 279)
        Me.chkEthActCutter2.Name = "chkEthActCutter2"
        Me.chkEthActCutter2.Properties.Caption = ""
        Me.chkEthActCutter2.Size = New System.Drawing.Size(256, 19)
        Me.chkEthActCutter2.StyleController = Me.LayoutControl3
        Me.chkEthActCutter2.TabIndex = 7
        '
        'chkEthCutterType2
        '
        Me.chkEthCutterType2.EditValue = "Full"
        Me.chkEthCutterType2.Location = New System.Drawing.Point(475, 279)
        Me.chkEthCutterType2.Name = "chkEthCutterType2"
        Me.chkEthCutterType2.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkEthCutterType2.Properties.Items.AddRange(New Object() {"Full", "Partial"})
        Me.chkEthCutterType2.Size = New System.Drawing.Size(258, 20)
        Me.chkEthCutterType2.StyleController = Me.LayoutControl3
        Me.chkEthCutterType2.TabIndex = 8
        '
        'chkActEth3
        '
        Me.chkActEth3.Location = New System.Drawing.Point(21, 344)
        Me.chkActEth3.Name = "chkActEth3"
        Me.chkActEth3.Properties.Caption = "Active"
        Me.chkActEth3.Size = New System.Drawing.Size(350, 19)
        Me.chkActEth3.StyleController = Me.LayoutControl3
        Me.chkActEth3.TabIndex = 12
        '
        'SpinEdit9
        '
        Me.SpinEdit9.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit9.Location = New System.Drawing.Point(475, 374)
        Me.SpinEdit9.Name = "SpinEdit9"
        Me.SpinEdit9.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinEdit9.Size = New System.Drawing.Size(258, 20)
        Me.SpinEdit9.StyleController = Me.LayoutControl3
        Me.SpinEdit9.TabIndex = 11
        '
        'txtEthIp3
        '
        Me.txtEthIp3.Location = New System.Drawing.Point(115, 374)
        Me.txtEthIp3.Name = "txtEthIp3"
        Me.txtEthIp3.Properties.Mask.EditMask = "^(([0-9]|[1-9][0-9]|1[0-9]{2}|2[0-4][0-9]|25[0-5])\.){3}([0-9]|[1-9][0-9]|1[0-9]" & _
    "{2}|2[0-4][0-9]|25[0-5])$"
        Me.txtEthIp3.Properties.Mask.MaskType = DevExpress.XtraEditors.Mask.MaskType.RegEx
        Me.txtEthIp3.Size = New System.Drawing.Size(256, 20)
        Me.txtEthIp3.StyleController = Me.LayoutControl3
        Me.txtEthIp3.TabIndex = 10
        '
        'spEthCharsPerLine3
        '
        Me.spEthCharsPerLine3.EditValue = New Decimal(New Integer() {48, 0, 0, 0})
        Me.spEthCharsPerLine3.Location = New System.Drawing.Point(115, 404)
        Me.spEthCharsPerLine3.Name = "spEthCharsPerLine3"
        Me.spEthCharsPerLine3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.spEthCharsPerLine3.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.spEthCharsPerLine3.Properties.MinValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.spEthCharsPerLine3.Size = New System.Drawing.Size(256, 20)
        Me.spEthCharsPerLine3.StyleController = Me.LayoutControl3
        Me.spEthCharsPerLine3.TabIndex = 4
        '
        'SpinEdit8
        '
        Me.SpinEdit8.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.SpinEdit8.Location = New System.Drawing.Point(475, 404)
        Me.SpinEdit8.Name = "SpinEdit8"
        Me.SpinEdit8.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.SpinEdit8.Properties.MaxValue = New Decimal(New Integer() {30, 0, 0, 0})
        Me.SpinEdit8.Size = New System.Drawing.Size(258, 20)
        Me.SpinEdit8.StyleController = Me.LayoutControl3
        Me.SpinEdit8.TabIndex = 5
        '
        'txtEthDescr3
        '
        Me.txtEthDescr3.Location = New System.Drawing.Point(475, 344)
        Me.txtEthDescr3.Name = "txtEthDescr3"
        Me.txtEthDescr3.Properties.MaxLength = 20
        Me.txtEthDescr3.Size = New System.Drawing.Size(258, 20)
        Me.txtEthDescr3.StyleController = Me.LayoutControl3
        Me.txtEthDescr3.TabIndex = 9
        '
        'chkEthActCutter3
        '
        Me.chkEthActCutter3.Location = New System.Drawing.Point(115, 434)
        Me.chkEthActCutter3.Name = "chkEthActCutter3"
        Me.chkEthActCutter3.Properties.Caption = ""
        Me.chkEthActCutter3.Size = New System.Drawing.Size(256, 19)
        Me.chkEthActCutter3.StyleController = Me.LayoutControl3
        Me.chkEthActCutter3.TabIndex = 7
        '
        'chkEthCutterType3
        '
        Me.chkEthCutterType3.EditValue = "Full"
        Me.chkEthCutterType3.Location = New System.Drawing.Point(475, 434)
        Me.chkEthCutterType3.Name = "chkEthCutterType3"
        Me.chkEthCutterType3.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.chkEthCutterType3.Properties.Items.AddRange(New Object() {"Full", "Partial"})
        Me.chkEthCutterType3.Size = New System.Drawing.Size(258, 20)
        Me.chkEthCutterType3.StyleController = Me.LayoutControl3
        Me.chkEthCutterType3.TabIndex = 8
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup3.GroupBordersVisible = False
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup4, Me.LayoutControlGroup6, Me.LayoutControlGroup7, Me.EmptySpaceItem4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup3.Name = "Root"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(754, 502)
        Me.LayoutControlGroup3.TextVisible = False
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem14, Me.LayoutControlItem13, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem12, Me.LayoutControlItem11, Me.LayoutControlItem10})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(744, 155)
        Me.LayoutControlGroup4.Spacing = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup4.Text = "Ehernet printer #1"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.chkActEth1
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem15.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.SpinEdit4
        Me.LayoutControlItem14.Location = New System.Drawing.Point(360, 30)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem14.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem14.Text = "Port"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtEthIp1
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem13.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem13.Text = "Ip"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.spEthCharsPerLine1
        Me.LayoutControlItem8.CustomizationFormText = "Characters per line"
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem8.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem8.Text = "Characters per line"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.SpinEdit2
        Me.LayoutControlItem9.CustomizationFormText = "Feed Lines"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(360, 60)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem9.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem9.Text = "Feed Lines"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtEthDescr1
        Me.LayoutControlItem12.Location = New System.Drawing.Point(360, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem12.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem12.Text = "Description"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkEthActCutter1
        Me.LayoutControlItem11.CustomizationFormText = "Active Cutter"
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem11.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem11.Text = "Active Cutter"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.chkEthCutterType1
        Me.LayoutControlItem10.CustomizationFormText = "Cutter Type"
        Me.LayoutControlItem10.Location = New System.Drawing.Point(360, 90)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem10.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem10.Text = "Cutter Type"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.CustomizationFormText = "Ehernet printer 1"
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem16, Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem19, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(0, 155)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(744, 155)
        Me.LayoutControlGroup6.Spacing = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup6.Text = "Ehernet printer #2"
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.chkActEth2
        Me.LayoutControlItem16.CustomizationFormText = "LayoutControlItem15"
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem16.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem16.Text = "LayoutControlItem15"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.SpinEdit6
        Me.LayoutControlItem17.CustomizationFormText = "Port"
        Me.LayoutControlItem17.Location = New System.Drawing.Point(360, 30)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem17.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem17.Text = "Port"
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.txtEthIp2
        Me.LayoutControlItem18.CustomizationFormText = "Ip"
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem18.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem18.Text = "Ip"
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.spEthCharsPerLine2
        Me.LayoutControlItem19.CustomizationFormText = "Characters per line"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem19.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem19.Text = "Characters per line"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.SpinEdit5
        Me.LayoutControlItem20.CustomizationFormText = "Feed Lines"
        Me.LayoutControlItem20.Location = New System.Drawing.Point(360, 60)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem20.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem20.Text = "Feed Lines"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.txtEthDescr2
        Me.LayoutControlItem21.CustomizationFormText = "Description"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(360, 0)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem21.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem21.Text = "Description"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.chkEthActCutter2
        Me.LayoutControlItem22.CustomizationFormText = "Active Cutter"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem22.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem22.Text = "Active Cutter"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.chkEthCutterType2
        Me.LayoutControlItem23.CustomizationFormText = "Cutter Type"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(360, 90)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem23.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem23.Text = "Cutter Type"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.CustomizationFormText = "Ehernet printer 1"
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24, Me.LayoutControlItem25, Me.LayoutControlItem26, Me.LayoutControlItem27, Me.LayoutControlItem28, Me.LayoutControlItem29, Me.LayoutControlItem30, Me.LayoutControlItem31})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(0, 310)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(744, 155)
        Me.LayoutControlGroup7.Spacing = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup7.Text = "Ehernet printer #3"
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.chkActEth3
        Me.LayoutControlItem24.CustomizationFormText = "LayoutControlItem15"
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem24.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem24.Text = "LayoutControlItem15"
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.SpinEdit9
        Me.LayoutControlItem25.CustomizationFormText = "Port"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(360, 30)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem25.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem25.Text = "Port"
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.txtEthIp3
        Me.LayoutControlItem26.CustomizationFormText = "Ip"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 30)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem26.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem26.Text = "Ip"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.spEthCharsPerLine3
        Me.LayoutControlItem27.CustomizationFormText = "Characters per line"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(0, 60)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem27.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem27.Text = "Characters per line"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.SpinEdit8
        Me.LayoutControlItem28.CustomizationFormText = "Feed Lines"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(360, 60)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem28.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem28.Text = "Feed Lines"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.txtEthDescr3
        Me.LayoutControlItem29.CustomizationFormText = "Description"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(360, 0)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem29.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem29.Text = "Description"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.chkEthActCutter3
        Me.LayoutControlItem30.CustomizationFormText = "Active Cutter"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem30.Size = New System.Drawing.Size(360, 30)
        Me.LayoutControlItem30.Text = "Active Cutter"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(91, 13)
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.chkEthCutterType3
        Me.LayoutControlItem31.CustomizationFormText = "Cutter Type"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(360, 90)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem31.Size = New System.Drawing.Size(362, 30)
        Me.LayoutControlItem31.Text = "Cutter Type"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(91, 13)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 465)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(744, 27)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.btnWrite)
        Me.LayoutControl1.Controls.Add(Me.btnRead)
        Me.LayoutControl1.Controls.Add(Me.XtraTabControl1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(784, 586)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnWrite
        '
        Me.btnWrite.Location = New System.Drawing.Point(397, 549)
        Me.btnWrite.Name = "btnWrite"
        Me.btnWrite.Size = New System.Drawing.Size(372, 22)
        Me.btnWrite.StyleController = Me.LayoutControl1
        Me.btnWrite.TabIndex = 4
        Me.btnWrite.Text = "Write"
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(15, 549)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(372, 22)
        Me.btnRead.StyleController = Me.LayoutControl1
        Me.btnRead.TabIndex = 0
        Me.btnRead.Text = "Read"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem3})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(784, 586)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.XtraTabControl1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(764, 534)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnRead
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 534)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(382, 32)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.btnWrite
        Me.LayoutControlItem3.Location = New System.Drawing.Point(382, 534)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(382, 32)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'frmKitchenPrinters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 586)
        Me.Controls.Add(Me.LayoutControl1)
        Me.Name = "frmKitchenPrinters"
        Me.Text = "frmKitchenPrinters"
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.LayoutControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl2.ResumeLayout(False)
        CType(Me.cmbSerialCutterType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spSerialFeedLines.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spSerialCpl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabPage2.ResumeLayout(False)
        CType(Me.LayoutControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl3.ResumeLayout(False)
        CType(Me.chkActEth1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEthIp1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEthDescr1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spEthCharsPerLine1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEthCutterType1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEthActCutter1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActEth2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEthIp2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spEthCharsPerLine2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEthDescr2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEthActCutter2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEthCutterType2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkActEth3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEthIp3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.spEthCharsPerLine3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SpinEdit8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEthDescr3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEthActCutter3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEthCutterType3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnWrite As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRead As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControl2 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents cmbSerialCutterType As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents spSerialFeedLines As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents spSerialCpl As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControl3 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents chkActEth1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit4 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtEthIp1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtEthDescr1 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spEthCharsPerLine1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkEthCutterType1 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkEthActCutter1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkActEth2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit6 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtEthIp2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spEthCharsPerLine2 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit5 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtEthDescr2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkEthActCutter2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEthCutterType2 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents chkActEth3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SpinEdit9 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtEthIp3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents spEthCharsPerLine3 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents SpinEdit8 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtEthDescr3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkEthActCutter3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkEthCutterType3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlGroup6 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup7 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem29 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem30 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem31 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class

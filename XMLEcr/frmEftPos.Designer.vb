Partial Class frmEftPos
    Inherits DevExpress.XtraEditors.XtraForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.bitmapIndex3_3 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex3_2 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex2_3 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex2_2 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex1_3 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex1_2 = New System.Windows.Forms.NumericUpDown()
        Me.chkSynallages3 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chkSynallages2 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chkSynallages1 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.bitmapIndex3_1 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex2_1 = New System.Windows.Forms.NumericUpDown()
        Me.bitmapIndex1_1 = New System.Windows.Forms.NumericUpDown()
        Me.radioProtocol3 = New DevExpress.XtraEditors.RadioGroup()
        Me.radioProtocol2 = New DevExpress.XtraEditors.RadioGroup()
        Me.radioProtocol1 = New DevExpress.XtraEditors.RadioGroup()
        Me.btnRead3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRead2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRead1 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkPayments3 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chkPayments2 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.chkPayments1 = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.eftPosDesc3 = New System.Windows.Forms.TextBox()
        Me.eftPosDesc1 = New System.Windows.Forms.TextBox()
        Me.btnCheck1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnProgram1 = New DevExpress.XtraEditors.SimpleButton()
        Me.chkActive1 = New System.Windows.Forms.CheckBox()
        Me.upTimeout1 = New System.Windows.Forms.NumericUpDown()
        Me.upPort1 = New System.Windows.Forms.NumericUpDown()
        Me.txtIpAddress1 = New System.Windows.Forms.TextBox()
        Me.eftPosDesc2 = New System.Windows.Forms.TextBox()
        Me.chkActive2 = New System.Windows.Forms.CheckBox()
        Me.upTimeout2 = New System.Windows.Forms.NumericUpDown()
        Me.upPort2 = New System.Windows.Forms.NumericUpDown()
        Me.txtIpAddress2 = New System.Windows.Forms.TextBox()
        Me.btnProgram2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete2 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCheck2 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtIpAddress3 = New System.Windows.Forms.TextBox()
        Me.upPort3 = New System.Windows.Forms.NumericUpDown()
        Me.upTimeout3 = New System.Windows.Forms.NumericUpDown()
        Me.chkActive3 = New System.Windows.Forms.CheckBox()
        Me.btnProgram3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDelete3 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCheck3 = New DevExpress.XtraEditors.SimpleButton()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.eftPosDesc = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.numeric = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.layPayments1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup6 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem40 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem43 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem29 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem30 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem31 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem32 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem36 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup7 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.layPayments2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup8 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem41 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem44 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem45 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem33 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup9 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.layPayments3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup10 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem42 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem46 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem47 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RadioButton21 = New System.Windows.Forms.RadioButton()
        Me.RadioButton11 = New System.Windows.Forms.RadioButton()
        Me.LayoutControlItem34 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem35 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.RadioButton22 = New System.Windows.Forms.RadioButton()
        Me.Protocol2 = New System.Windows.Forms.Label()
        Me.RadioButton12 = New System.Windows.Forms.RadioButton()
        Me.LayoutControlItem37 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem38 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem39 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.paymentsToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.radioProtocol4 = New DevExpress.XtraEditors.RadioGroup()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.bitmapIndex3_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex1_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSynallages3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSynallages2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSynallages1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex3_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bitmapIndex1_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioProtocol3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioProtocol2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioProtocol1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayments3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayments2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPayments1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upTimeout1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upPort1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upTimeout2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upPort2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upPort3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upTimeout3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eftPosDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numeric, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layPayments1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layPayments2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layPayments3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radioProtocol4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex3_3)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex3_2)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex2_3)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex2_2)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex1_3)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex1_2)
        Me.LayoutControl1.Controls.Add(Me.chkSynallages3)
        Me.LayoutControl1.Controls.Add(Me.chkSynallages2)
        Me.LayoutControl1.Controls.Add(Me.chkSynallages1)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex3_1)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex2_1)
        Me.LayoutControl1.Controls.Add(Me.bitmapIndex1_1)
        Me.LayoutControl1.Controls.Add(Me.radioProtocol3)
        Me.LayoutControl1.Controls.Add(Me.radioProtocol2)
        Me.LayoutControl1.Controls.Add(Me.radioProtocol1)
        Me.LayoutControl1.Controls.Add(Me.btnRead3)
        Me.LayoutControl1.Controls.Add(Me.btnRead2)
        Me.LayoutControl1.Controls.Add(Me.btnRead1)
        Me.LayoutControl1.Controls.Add(Me.chkPayments3)
        Me.LayoutControl1.Controls.Add(Me.chkPayments2)
        Me.LayoutControl1.Controls.Add(Me.chkPayments1)
        Me.LayoutControl1.Controls.Add(Me.eftPosDesc3)
        Me.LayoutControl1.Controls.Add(Me.eftPosDesc1)
        Me.LayoutControl1.Controls.Add(Me.btnCheck1)
        Me.LayoutControl1.Controls.Add(Me.btnDelete1)
        Me.LayoutControl1.Controls.Add(Me.btnProgram1)
        Me.LayoutControl1.Controls.Add(Me.chkActive1)
        Me.LayoutControl1.Controls.Add(Me.upTimeout1)
        Me.LayoutControl1.Controls.Add(Me.upPort1)
        Me.LayoutControl1.Controls.Add(Me.txtIpAddress1)
        Me.LayoutControl1.Controls.Add(Me.eftPosDesc2)
        Me.LayoutControl1.Controls.Add(Me.chkActive2)
        Me.LayoutControl1.Controls.Add(Me.upTimeout2)
        Me.LayoutControl1.Controls.Add(Me.upPort2)
        Me.LayoutControl1.Controls.Add(Me.txtIpAddress2)
        Me.LayoutControl1.Controls.Add(Me.btnProgram2)
        Me.LayoutControl1.Controls.Add(Me.btnDelete2)
        Me.LayoutControl1.Controls.Add(Me.btnCheck2)
        Me.LayoutControl1.Controls.Add(Me.txtIpAddress3)
        Me.LayoutControl1.Controls.Add(Me.upPort3)
        Me.LayoutControl1.Controls.Add(Me.upTimeout3)
        Me.LayoutControl1.Controls.Add(Me.chkActive3)
        Me.LayoutControl1.Controls.Add(Me.btnProgram3)
        Me.LayoutControl1.Controls.Add(Me.btnDelete3)
        Me.LayoutControl1.Controls.Add(Me.btnCheck3)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(999, 232, 650, 400)
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(1092, 995)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'bitmapIndex3_3
        '
        Me.bitmapIndex3_3.Enabled = False
        Me.bitmapIndex3_3.Location = New System.Drawing.Point(550, 893)
        Me.bitmapIndex3_3.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex3_3.Name = "bitmapIndex3_3"
        Me.bitmapIndex3_3.Size = New System.Drawing.Size(97, 21)
        Me.bitmapIndex3_3.TabIndex = 42
        '
        'bitmapIndex3_2
        '
        Me.bitmapIndex3_2.Enabled = False
        Me.bitmapIndex3_2.Location = New System.Drawing.Point(333, 893)
        Me.bitmapIndex3_2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex3_2.Name = "bitmapIndex3_2"
        Me.bitmapIndex3_2.Size = New System.Drawing.Size(119, 21)
        Me.bitmapIndex3_2.TabIndex = 41
        '
        'bitmapIndex2_3
        '
        Me.bitmapIndex2_3.Enabled = False
        Me.bitmapIndex2_3.Location = New System.Drawing.Point(566, 552)
        Me.bitmapIndex2_3.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex2_3.Name = "bitmapIndex2_3"
        Me.bitmapIndex2_3.Size = New System.Drawing.Size(85, 21)
        Me.bitmapIndex2_3.TabIndex = 40
        '
        'bitmapIndex2_2
        '
        Me.bitmapIndex2_2.Enabled = False
        Me.bitmapIndex2_2.Location = New System.Drawing.Point(335, 552)
        Me.bitmapIndex2_2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex2_2.Name = "bitmapIndex2_2"
        Me.bitmapIndex2_2.Size = New System.Drawing.Size(133, 21)
        Me.bitmapIndex2_2.TabIndex = 39
        '
        'bitmapIndex1_3
        '
        Me.bitmapIndex1_3.Enabled = False
        Me.bitmapIndex1_3.Location = New System.Drawing.Point(553, 243)
        Me.bitmapIndex1_3.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex1_3.Name = "bitmapIndex1_3"
        Me.bitmapIndex1_3.Size = New System.Drawing.Size(95, 21)
        Me.bitmapIndex1_3.TabIndex = 38
        '
        'bitmapIndex1_2
        '
        Me.bitmapIndex1_2.Enabled = False
        Me.bitmapIndex1_2.Location = New System.Drawing.Point(330, 243)
        Me.bitmapIndex1_2.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex1_2.Name = "bitmapIndex1_2"
        Me.bitmapIndex1_2.Size = New System.Drawing.Size(125, 21)
        Me.bitmapIndex1_2.TabIndex = 37
        '
        'chkSynallages3
        '
        Me.chkSynallages3.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Αγορά"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Αγορά - δόσεις"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Κατηγορία προέγγρισης"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Mail order")})
        Me.chkSynallages3.Location = New System.Drawing.Point(909, 732)
        Me.chkSynallages3.Name = "chkSynallages3"
        Me.chkSynallages3.Size = New System.Drawing.Size(147, 201)
        Me.chkSynallages3.StyleController = Me.LayoutControl1
        Me.chkSynallages3.TabIndex = 36
        '
        'chkSynallages2
        '
        Me.chkSynallages2.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Αγορά"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Αγορά - δόσεις"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Κατηγορία προέγγρισης"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Mail order")})
        Me.chkSynallages2.Location = New System.Drawing.Point(909, 405)
        Me.chkSynallages2.Name = "chkSynallages2"
        Me.chkSynallages2.Size = New System.Drawing.Size(147, 197)
        Me.chkSynallages2.StyleController = Me.LayoutControl1
        Me.chkSynallages2.TabIndex = 35
        '
        'chkSynallages1
        '
        Me.chkSynallages1.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Αγορά"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Αγορά - δόσεις"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Κατηγορία προέγγρισης"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Mail order")})
        Me.chkSynallages1.Location = New System.Drawing.Point(908, 78)
        Me.chkSynallages1.Name = "chkSynallages1"
        Me.chkSynallages1.Size = New System.Drawing.Size(148, 195)
        Me.chkSynallages1.StyleController = Me.LayoutControl1
        Me.chkSynallages1.TabIndex = 33
        '
        'bitmapIndex3_1
        '
        Me.bitmapIndex3_1.Enabled = False
        Me.bitmapIndex3_1.Location = New System.Drawing.Point(113, 893)
        Me.bitmapIndex3_1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex3_1.Name = "bitmapIndex3_1"
        Me.bitmapIndex3_1.Size = New System.Drawing.Size(122, 21)
        Me.bitmapIndex3_1.TabIndex = 32
        '
        'bitmapIndex2_1
        '
        Me.bitmapIndex2_1.Enabled = False
        Me.bitmapIndex2_1.Location = New System.Drawing.Point(113, 552)
        Me.bitmapIndex2_1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex2_1.Name = "bitmapIndex2_1"
        Me.bitmapIndex2_1.Size = New System.Drawing.Size(124, 21)
        Me.bitmapIndex2_1.TabIndex = 31
        '
        'bitmapIndex1_1
        '
        Me.bitmapIndex1_1.Enabled = False
        Me.bitmapIndex1_1.Location = New System.Drawing.Point(113, 243)
        Me.bitmapIndex1_1.Maximum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.bitmapIndex1_1.Name = "bitmapIndex1_1"
        Me.bitmapIndex1_1.Size = New System.Drawing.Size(119, 21)
        Me.bitmapIndex1_1.TabIndex = 30
        '
        'radioProtocol3
        '
        Me.radioProtocol3.EditValue = CShort(1)
        Me.radioProtocol3.Location = New System.Drawing.Point(113, 806)
        Me.radioProtocol3.Name = "radioProtocol3"
        Me.radioProtocol3.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(1), "VAR-1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(2), "VAR-2")})
        Me.radioProtocol3.Size = New System.Drawing.Size(534, 73)
        Me.radioProtocol3.StyleController = Me.LayoutControl1
        Me.radioProtocol3.TabIndex = 29
        Me.radioProtocol3.Tag = "3"
        '
        'radioProtocol2
        '
        Me.radioProtocol2.EditValue = CShort(1)
        Me.radioProtocol2.Location = New System.Drawing.Point(113, 479)
        Me.radioProtocol2.Name = "radioProtocol2"
        Me.radioProtocol2.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(1), "VAR-1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(2), "VAR-2")})
        Me.radioProtocol2.Size = New System.Drawing.Size(538, 59)
        Me.radioProtocol2.StyleController = Me.LayoutControl1
        Me.radioProtocol2.TabIndex = 28
        Me.radioProtocol2.Tag = "2"
        '
        'radioProtocol1
        '
        Me.radioProtocol1.EditValue = CShort(1)
        Me.radioProtocol1.Location = New System.Drawing.Point(113, 152)
        Me.radioProtocol1.Name = "radioProtocol1"
        Me.radioProtocol1.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(1), "VAR-1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(2), "VAR-2")})
        Me.radioProtocol1.Size = New System.Drawing.Size(535, 77)
        Me.radioProtocol1.StyleController = Me.LayoutControl1
        Me.radioProtocol1.TabIndex = 27
        Me.radioProtocol1.Tag = "1"
        '
        'btnRead3
        '
        Me.btnRead3.Location = New System.Drawing.Point(24, 949)
        Me.btnRead3.Name = "btnRead3"
        Me.btnRead3.Size = New System.Drawing.Size(259, 22)
        Me.btnRead3.StyleController = Me.LayoutControl1
        Me.btnRead3.TabIndex = 25
        Me.btnRead3.Tag = "3"
        Me.btnRead3.Text = "Ανάγνωση"
        '
        'btnRead2
        '
        Me.btnRead2.Location = New System.Drawing.Point(24, 618)
        Me.btnRead2.Name = "btnRead2"
        Me.btnRead2.Size = New System.Drawing.Size(259, 22)
        Me.btnRead2.StyleController = Me.LayoutControl1
        Me.btnRead2.TabIndex = 24
        Me.btnRead2.Tag = "2"
        Me.btnRead2.Text = "Ανάγνωση"
        '
        'btnRead1
        '
        Me.btnRead1.Location = New System.Drawing.Point(24, 289)
        Me.btnRead1.Name = "btnRead1"
        Me.btnRead1.Size = New System.Drawing.Size(259, 22)
        Me.btnRead1.StyleController = Me.LayoutControl1
        Me.btnRead1.TabIndex = 23
        Me.btnRead1.Tag = "1"
        Me.btnRead1.Text = "Ανάγνωση"
        '
        'chkPayments3
        '
        Me.chkPayments3.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Πληρωμή 1 (ΜΕΤΡΗΤΑ)", System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Πληρωμή 2"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Πληρωμή 3"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Πληρωμή 4"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("5", "Πληρωμή 5"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("6", "Πληρωμή 6"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("7", "Πληρωμή 7"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("8", "Πληρωμή 8"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("9", "Πληρωμή 9"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("10", "Πληρωμή 10")})
        Me.chkPayments3.Location = New System.Drawing.Point(668, 732)
        Me.chkPayments3.Name = "chkPayments3"
        Me.chkPayments3.Size = New System.Drawing.Size(213, 201)
        Me.chkPayments3.StyleController = Me.LayoutControl1
        Me.chkPayments3.TabIndex = 18
        '
        'chkPayments2
        '
        Me.chkPayments2.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Πληρωμή 1 (ΜΕΤΡΗΤΑ)", System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Πληρωμή 2"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Πληρωμή 3"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Πληρωμή 4"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("5", "Πληρωμή 5"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("6", "Πληρωμή 6"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("7", "Πληρωμή 7"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("8", "Πληρωμή 8"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("9", "Πληρωμή 9"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("10", "Πληρωμή 10")})
        Me.chkPayments2.Location = New System.Drawing.Point(672, 405)
        Me.chkPayments2.Name = "chkPayments2"
        Me.chkPayments2.Size = New System.Drawing.Size(209, 197)
        Me.chkPayments2.StyleController = Me.LayoutControl1
        Me.chkPayments2.TabIndex = 17
        '
        'chkPayments1
        '
        Me.chkPayments1.Items.AddRange(New DevExpress.XtraEditors.Controls.CheckedListBoxItem() {New DevExpress.XtraEditors.Controls.CheckedListBoxItem("1", "Πληρωμή 1 (ΜΕΤΡΗΤΑ)", System.Windows.Forms.CheckState.Unchecked, False), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("2", "Πληρωμή 2"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("3", "Πληρωμή 3"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("4", "Πληρωμή 4"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("5", "Πληρωμή 5"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("6", "Πληρωμή 6"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("7", "Πληρωμή 7"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("8", "Πληρωμή 8"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("9", "Πληρωμή 9"), New DevExpress.XtraEditors.Controls.CheckedListBoxItem("10", "Πληρωμή 10")})
        Me.chkPayments1.Location = New System.Drawing.Point(669, 78)
        Me.chkPayments1.Name = "chkPayments1"
        Me.chkPayments1.SelectionMode = System.Windows.Forms.SelectionMode.MultiSimple
        Me.chkPayments1.Size = New System.Drawing.Size(211, 195)
        Me.chkPayments1.StyleController = Me.LayoutControl1
        Me.chkPayments1.TabIndex = 16
        '
        'eftPosDesc3
        '
        Me.eftPosDesc3.Location = New System.Drawing.Point(113, 704)
        Me.eftPosDesc3.MaxLength = 10
        Me.eftPosDesc3.Name = "eftPosDesc3"
        Me.eftPosDesc3.Size = New System.Drawing.Size(534, 20)
        Me.eftPosDesc3.TabIndex = 13
        '
        'eftPosDesc1
        '
        Me.eftPosDesc1.Location = New System.Drawing.Point(113, 50)
        Me.eftPosDesc1.MaxLength = 10
        Me.eftPosDesc1.Name = "eftPosDesc1"
        Me.eftPosDesc1.Size = New System.Drawing.Size(535, 20)
        Me.eftPosDesc1.TabIndex = 1
        '
        'btnCheck1
        '
        Me.btnCheck1.Location = New System.Drawing.Point(813, 289)
        Me.btnCheck1.Name = "btnCheck1"
        Me.btnCheck1.Size = New System.Drawing.Size(255, 22)
        Me.btnCheck1.StyleController = Me.LayoutControl1
        Me.btnCheck1.TabIndex = 10
        Me.btnCheck1.Tag = "1"
        Me.btnCheck1.Text = "Έλεγχος επικοινωνίας"
        '
        'btnDelete1
        '
        Me.btnDelete1.Location = New System.Drawing.Point(556, 289)
        Me.btnDelete1.Name = "btnDelete1"
        Me.btnDelete1.Size = New System.Drawing.Size(253, 22)
        Me.btnDelete1.StyleController = Me.LayoutControl1
        Me.btnDelete1.TabIndex = 9
        Me.btnDelete1.Tag = "1"
        Me.btnDelete1.Text = "Διαγραφή"
        '
        'btnProgram1
        '
        Me.btnProgram1.Location = New System.Drawing.Point(287, 289)
        Me.btnProgram1.Name = "btnProgram1"
        Me.btnProgram1.Size = New System.Drawing.Size(265, 22)
        Me.btnProgram1.StyleController = Me.LayoutControl1
        Me.btnProgram1.TabIndex = 8
        Me.btnProgram1.Tag = "1"
        Me.btnProgram1.Text = "Προγραμματισμός"
        '
        'chkActive1
        '
        Me.chkActive1.Location = New System.Drawing.Point(29, 118)
        Me.chkActive1.Name = "chkActive1"
        Me.chkActive1.Size = New System.Drawing.Size(342, 20)
        Me.chkActive1.TabIndex = 7
        Me.chkActive1.Text = "Active"
        Me.chkActive1.UseVisualStyleBackColor = True
        '
        'upTimeout1
        '
        Me.upTimeout1.Location = New System.Drawing.Point(469, 118)
        Me.upTimeout1.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.upTimeout1.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.upTimeout1.Name = "upTimeout1"
        Me.upTimeout1.Size = New System.Drawing.Size(179, 21)
        Me.upTimeout1.TabIndex = 6
        Me.upTimeout1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'upPort1
        '
        Me.upPort1.Location = New System.Drawing.Point(469, 84)
        Me.upPort1.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.upPort1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.upPort1.Name = "upPort1"
        Me.upPort1.Size = New System.Drawing.Size(179, 21)
        Me.upPort1.TabIndex = 5
        Me.upPort1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtIpAddress1
        '
        Me.txtIpAddress1.Location = New System.Drawing.Point(113, 84)
        Me.txtIpAddress1.Name = "txtIpAddress1"
        Me.txtIpAddress1.Size = New System.Drawing.Size(258, 20)
        Me.txtIpAddress1.TabIndex = 4
        '
        'eftPosDesc2
        '
        Me.eftPosDesc2.Location = New System.Drawing.Point(113, 377)
        Me.eftPosDesc2.MaxLength = 10
        Me.eftPosDesc2.Name = "eftPosDesc2"
        Me.eftPosDesc2.Size = New System.Drawing.Size(538, 20)
        Me.eftPosDesc2.TabIndex = 1
        '
        'chkActive2
        '
        Me.chkActive2.Location = New System.Drawing.Point(29, 445)
        Me.chkActive2.Name = "chkActive2"
        Me.chkActive2.Size = New System.Drawing.Size(343, 20)
        Me.chkActive2.TabIndex = 7
        Me.chkActive2.Text = "Active"
        Me.chkActive2.UseVisualStyleBackColor = True
        '
        'upTimeout2
        '
        Me.upTimeout2.Location = New System.Drawing.Point(470, 445)
        Me.upTimeout2.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.upTimeout2.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.upTimeout2.Name = "upTimeout2"
        Me.upTimeout2.Size = New System.Drawing.Size(181, 21)
        Me.upTimeout2.TabIndex = 6
        Me.upTimeout2.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'upPort2
        '
        Me.upPort2.Location = New System.Drawing.Point(470, 411)
        Me.upPort2.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.upPort2.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.upPort2.Name = "upPort2"
        Me.upPort2.Size = New System.Drawing.Size(181, 21)
        Me.upPort2.TabIndex = 5
        Me.upPort2.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtIpAddress2
        '
        Me.txtIpAddress2.Location = New System.Drawing.Point(113, 411)
        Me.txtIpAddress2.Name = "txtIpAddress2"
        Me.txtIpAddress2.Size = New System.Drawing.Size(259, 20)
        Me.txtIpAddress2.TabIndex = 4
        '
        'btnProgram2
        '
        Me.btnProgram2.Location = New System.Drawing.Point(287, 618)
        Me.btnProgram2.Name = "btnProgram2"
        Me.btnProgram2.Size = New System.Drawing.Size(265, 22)
        Me.btnProgram2.StyleController = Me.LayoutControl1
        Me.btnProgram2.TabIndex = 8
        Me.btnProgram2.Tag = "2"
        Me.btnProgram2.Text = "Προγραμματισμός"
        '
        'btnDelete2
        '
        Me.btnDelete2.Location = New System.Drawing.Point(556, 618)
        Me.btnDelete2.Name = "btnDelete2"
        Me.btnDelete2.Size = New System.Drawing.Size(253, 22)
        Me.btnDelete2.StyleController = Me.LayoutControl1
        Me.btnDelete2.TabIndex = 9
        Me.btnDelete2.Tag = "2"
        Me.btnDelete2.Text = "Διαγραφή"
        '
        'btnCheck2
        '
        Me.btnCheck2.Location = New System.Drawing.Point(813, 618)
        Me.btnCheck2.Name = "btnCheck2"
        Me.btnCheck2.Size = New System.Drawing.Size(255, 22)
        Me.btnCheck2.StyleController = Me.LayoutControl1
        Me.btnCheck2.TabIndex = 10
        Me.btnCheck2.Tag = "2"
        Me.btnCheck2.Text = "Έλεγχος επικοινωνίας"
        '
        'txtIpAddress3
        '
        Me.txtIpAddress3.Location = New System.Drawing.Point(113, 738)
        Me.txtIpAddress3.Name = "txtIpAddress3"
        Me.txtIpAddress3.Size = New System.Drawing.Size(259, 20)
        Me.txtIpAddress3.TabIndex = 4
        '
        'upPort3
        '
        Me.upPort3.Location = New System.Drawing.Point(470, 738)
        Me.upPort3.Maximum = New Decimal(New Integer() {65534, 0, 0, 0})
        Me.upPort3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.upPort3.Name = "upPort3"
        Me.upPort3.Size = New System.Drawing.Size(177, 21)
        Me.upPort3.TabIndex = 5
        Me.upPort3.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'upTimeout3
        '
        Me.upTimeout3.Location = New System.Drawing.Point(470, 772)
        Me.upTimeout3.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.upTimeout3.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.upTimeout3.Name = "upTimeout3"
        Me.upTimeout3.Size = New System.Drawing.Size(177, 21)
        Me.upTimeout3.TabIndex = 6
        Me.upTimeout3.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'chkActive3
        '
        Me.chkActive3.Location = New System.Drawing.Point(29, 772)
        Me.chkActive3.Name = "chkActive3"
        Me.chkActive3.Size = New System.Drawing.Size(343, 20)
        Me.chkActive3.TabIndex = 7
        Me.chkActive3.Text = "Active"
        Me.chkActive3.UseVisualStyleBackColor = True
        '
        'btnProgram3
        '
        Me.btnProgram3.Location = New System.Drawing.Point(287, 949)
        Me.btnProgram3.Name = "btnProgram3"
        Me.btnProgram3.Size = New System.Drawing.Size(265, 22)
        Me.btnProgram3.StyleController = Me.LayoutControl1
        Me.btnProgram3.TabIndex = 8
        Me.btnProgram3.Tag = "3"
        Me.btnProgram3.Text = "Προγραμματισμός"
        '
        'btnDelete3
        '
        Me.btnDelete3.Location = New System.Drawing.Point(556, 949)
        Me.btnDelete3.Name = "btnDelete3"
        Me.btnDelete3.Size = New System.Drawing.Size(253, 22)
        Me.btnDelete3.StyleController = Me.LayoutControl1
        Me.btnDelete3.TabIndex = 9
        Me.btnDelete3.Tag = "3"
        Me.btnDelete3.Text = "Διαγραφή"
        '
        'btnCheck3
        '
        Me.btnCheck3.Location = New System.Drawing.Point(813, 949)
        Me.btnCheck3.Name = "btnCheck3"
        Me.btnCheck3.Size = New System.Drawing.Size(255, 22)
        Me.btnCheck3.StyleController = Me.LayoutControl1
        Me.btnCheck3.TabIndex = 10
        Me.btnCheck3.Tag = "3"
        Me.btnCheck3.Text = "Έλεγχος επικοινωνίας"
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1, Me.LayoutControlGroup3, Me.LayoutControlGroup4, Me.EmptySpaceItem3, Me.EmptySpaceItem4})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(1092, 995)
        Me.Root.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem1, Me.LayoutControlItem5, Me.LayoutControlItem6, Me.LayoutControlItem7, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.eftPosDesc, Me.EmptySpaceItem5, Me.LayoutControlItem12, Me.LayoutControlItem9, Me.numeric, Me.LayoutControlGroup5, Me.LayoutControlGroup6, Me.LayoutControlItem40, Me.LayoutControlItem43})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(1072, 315)
        Me.LayoutControlGroup1.Text = "EFTPOS 1"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.upTimeout1
        Me.LayoutControlItem3.Location = New System.Drawing.Point(356, 68)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(277, 34)
        Me.LayoutControlItem3.Text = "Timeout"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtIpAddress1
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(356, 34)
        Me.LayoutControlItem1.Text = "IP Address"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnProgram1
        Me.LayoutControlItem5.Location = New System.Drawing.Point(263, 244)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(269, 26)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.btnDelete1
        Me.LayoutControlItem6.Location = New System.Drawing.Point(532, 244)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(257, 26)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.btnCheck1
        Me.LayoutControlItem7.Location = New System.Drawing.Point(789, 244)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(259, 26)
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.upPort1
        Me.LayoutControlItem2.Location = New System.Drawing.Point(356, 34)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(277, 34)
        Me.LayoutControlItem2.Text = "Port"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkActive1
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 68)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(356, 34)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'eftPosDesc
        '
        Me.eftPosDesc.Control = Me.eftPosDesc1
        Me.eftPosDesc.Location = New System.Drawing.Point(0, 0)
        Me.eftPosDesc.Name = "LayoutControlItem8"
        Me.eftPosDesc.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.eftPosDesc.Size = New System.Drawing.Size(633, 34)
        Me.eftPosDesc.Text = "Περιγραφή "
        Me.eftPosDesc.TextSize = New System.Drawing.Size(72, 13)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 227)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(633, 17)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.btnRead1
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 244)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(263, 26)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.radioProtocol1
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem9.Size = New System.Drawing.Size(633, 91)
        Me.LayoutControlItem9.Text = "Protocol"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(72, 13)
        '
        'numeric
        '
        Me.numeric.Control = Me.bitmapIndex1_1
        Me.numeric.Location = New System.Drawing.Point(0, 193)
        Me.numeric.Name = "numeric"
        Me.numeric.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.numeric.Size = New System.Drawing.Size(217, 34)
        Me.numeric.Text = "Bitmap Index 1"
        Me.numeric.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layPayments1})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(633, 0)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(239, 244)
        Me.LayoutControlGroup5.Text = "Πληρωμές"
        '
        'layPayments1
        '
        Me.layPayments1.Control = Me.chkPayments1
        Me.layPayments1.Location = New System.Drawing.Point(0, 0)
        Me.layPayments1.Name = "layPayments1"
        Me.layPayments1.Size = New System.Drawing.Size(215, 199)
        Me.layPayments1.TextSize = New System.Drawing.Size(0, 0)
        Me.layPayments1.TextVisible = False
        '
        'LayoutControlGroup6
        '
        Me.LayoutControlGroup6.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem24})
        Me.LayoutControlGroup6.Location = New System.Drawing.Point(872, 0)
        Me.LayoutControlGroup6.Name = "LayoutControlGroup6"
        Me.LayoutControlGroup6.Size = New System.Drawing.Size(176, 244)
        Me.LayoutControlGroup6.Text = "Ενεργές συναλλαγές"
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.chkSynallages1
        Me.LayoutControlItem24.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(152, 199)
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem40
        '
        Me.LayoutControlItem40.Control = Me.bitmapIndex1_2
        Me.LayoutControlItem40.Location = New System.Drawing.Point(217, 193)
        Me.LayoutControlItem40.Name = "LayoutControlItem40"
        Me.LayoutControlItem40.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem40.Size = New System.Drawing.Size(223, 34)
        Me.LayoutControlItem40.Text = "Bitmap Index 2"
        Me.LayoutControlItem40.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem43
        '
        Me.LayoutControlItem43.Control = Me.bitmapIndex1_3
        Me.LayoutControlItem43.Location = New System.Drawing.Point(440, 193)
        Me.LayoutControlItem43.Name = "LayoutControlItem43"
        Me.LayoutControlItem43.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem43.Size = New System.Drawing.Size(193, 34)
        Me.LayoutControlItem43.Text = "Bitmap Index 3"
        Me.LayoutControlItem43.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem29, Me.LayoutControlItem27, Me.LayoutControlItem30, Me.LayoutControlItem31, Me.LayoutControlItem32, Me.LayoutControlItem28, Me.LayoutControlItem26, Me.LayoutControlItem25, Me.EmptySpaceItem2, Me.LayoutControlItem16, Me.LayoutControlItem36, Me.LayoutControlItem10, Me.LayoutControlGroup7, Me.LayoutControlGroup8, Me.LayoutControlItem44, Me.LayoutControlItem45})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 327)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(1072, 317)
        Me.LayoutControlGroup3.Text = "EFTPOS 2"
        '
        'LayoutControlItem29
        '
        Me.LayoutControlItem29.Control = Me.txtIpAddress2
        Me.LayoutControlItem29.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem29.CustomizationFormText = "IP Address"
        Me.LayoutControlItem29.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem29.Name = "LayoutControlItem29"
        Me.LayoutControlItem29.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem29.Size = New System.Drawing.Size(357, 34)
        Me.LayoutControlItem29.Text = "IP Address"
        Me.LayoutControlItem29.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.upTimeout2
        Me.LayoutControlItem27.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem27.CustomizationFormText = "Timeout"
        Me.LayoutControlItem27.Location = New System.Drawing.Point(357, 68)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem27.Size = New System.Drawing.Size(279, 34)
        Me.LayoutControlItem27.Text = "Timeout"
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem30
        '
        Me.LayoutControlItem30.Control = Me.btnProgram2
        Me.LayoutControlItem30.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem30.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem30.Location = New System.Drawing.Point(263, 246)
        Me.LayoutControlItem30.Name = "LayoutControlItem30"
        Me.LayoutControlItem30.Size = New System.Drawing.Size(269, 26)
        Me.LayoutControlItem30.Text = "LayoutControlItem5"
        Me.LayoutControlItem30.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem30.TextVisible = False
        '
        'LayoutControlItem31
        '
        Me.LayoutControlItem31.Control = Me.btnDelete2
        Me.LayoutControlItem31.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem31.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem31.Location = New System.Drawing.Point(532, 246)
        Me.LayoutControlItem31.Name = "LayoutControlItem31"
        Me.LayoutControlItem31.Size = New System.Drawing.Size(257, 26)
        Me.LayoutControlItem31.Text = "LayoutControlItem6"
        Me.LayoutControlItem31.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem31.TextVisible = False
        '
        'LayoutControlItem32
        '
        Me.LayoutControlItem32.Control = Me.btnCheck2
        Me.LayoutControlItem32.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem32.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem32.Location = New System.Drawing.Point(789, 246)
        Me.LayoutControlItem32.Name = "LayoutControlItem32"
        Me.LayoutControlItem32.Size = New System.Drawing.Size(259, 26)
        Me.LayoutControlItem32.Text = "LayoutControlItem7"
        Me.LayoutControlItem32.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem32.TextVisible = False
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.upPort2
        Me.LayoutControlItem28.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem28.CustomizationFormText = "Port"
        Me.LayoutControlItem28.Location = New System.Drawing.Point(357, 34)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem28.Size = New System.Drawing.Size(279, 34)
        Me.LayoutControlItem28.Text = "Port"
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.Control = Me.chkActive2
        Me.LayoutControlItem26.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem26.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem26.Location = New System.Drawing.Point(0, 68)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem26.Size = New System.Drawing.Size(357, 34)
        Me.LayoutControlItem26.Text = "LayoutControlItem4"
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.Control = Me.eftPosDesc2
        Me.LayoutControlItem25.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem25.CustomizationFormText = "Περιγραφή EFTPos"
        Me.LayoutControlItem25.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem25.Size = New System.Drawing.Size(636, 34)
        Me.LayoutControlItem25.Text = "Περιγραφή "
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(72, 13)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 209)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(636, 37)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.btnRead2
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 246)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(263, 26)
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem16.TextVisible = False
        '
        'LayoutControlItem36
        '
        Me.LayoutControlItem36.Control = Me.radioProtocol2
        Me.LayoutControlItem36.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem36.Name = "LayoutControlItem36"
        Me.LayoutControlItem36.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem36.Size = New System.Drawing.Size(636, 73)
        Me.LayoutControlItem36.Text = "Protocol"
        Me.LayoutControlItem36.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.bitmapIndex2_1
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 175)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem10.Size = New System.Drawing.Size(222, 34)
        Me.LayoutControlItem10.Text = "Bitmap Index 1"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlGroup7
        '
        Me.LayoutControlGroup7.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layPayments2})
        Me.LayoutControlGroup7.Location = New System.Drawing.Point(636, 0)
        Me.LayoutControlGroup7.Name = "LayoutControlGroup7"
        Me.LayoutControlGroup7.Size = New System.Drawing.Size(237, 246)
        Me.LayoutControlGroup7.Text = "Πληρωμές"
        '
        'layPayments2
        '
        Me.layPayments2.Control = Me.chkPayments2
        Me.layPayments2.Location = New System.Drawing.Point(0, 0)
        Me.layPayments2.Name = "layPayments2"
        Me.layPayments2.Size = New System.Drawing.Size(213, 201)
        Me.layPayments2.TextSize = New System.Drawing.Size(0, 0)
        Me.layPayments2.TextVisible = False
        '
        'LayoutControlGroup8
        '
        Me.LayoutControlGroup8.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem41})
        Me.LayoutControlGroup8.Location = New System.Drawing.Point(873, 0)
        Me.LayoutControlGroup8.Name = "LayoutControlGroup8"
        Me.LayoutControlGroup8.Size = New System.Drawing.Size(175, 246)
        Me.LayoutControlGroup8.Text = "Ενεργές συναλλαγές"
        '
        'LayoutControlItem41
        '
        Me.LayoutControlItem41.Control = Me.chkSynallages2
        Me.LayoutControlItem41.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem41.Name = "LayoutControlItem41"
        Me.LayoutControlItem41.Size = New System.Drawing.Size(151, 201)
        Me.LayoutControlItem41.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem41.TextVisible = False
        '
        'LayoutControlItem44
        '
        Me.LayoutControlItem44.Control = Me.bitmapIndex2_2
        Me.LayoutControlItem44.Location = New System.Drawing.Point(222, 175)
        Me.LayoutControlItem44.Name = "LayoutControlItem44"
        Me.LayoutControlItem44.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem44.Size = New System.Drawing.Size(231, 34)
        Me.LayoutControlItem44.Text = "Bitmap Index 2"
        Me.LayoutControlItem44.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem45
        '
        Me.LayoutControlItem45.Control = Me.bitmapIndex2_3
        Me.LayoutControlItem45.Location = New System.Drawing.Point(453, 175)
        Me.LayoutControlItem45.Name = "LayoutControlItem45"
        Me.LayoutControlItem45.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem45.Size = New System.Drawing.Size(183, 34)
        Me.LayoutControlItem45.Text = "Bitmap Index 3"
        Me.LayoutControlItem45.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem13, Me.LayoutControlItem15, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem14, Me.LayoutControlItem19, Me.LayoutControlItem18, Me.LayoutControlItem17, Me.LayoutControlItem20, Me.EmptySpaceItem1, Me.LayoutControlItem33, Me.LayoutControlGroup9, Me.LayoutControlGroup10, Me.LayoutControlItem46, Me.LayoutControlItem47})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(0, 654)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(1072, 321)
        Me.LayoutControlGroup4.Text = "EFTPOS 3"
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtIpAddress3
        Me.LayoutControlItem13.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem13.CustomizationFormText = "IP Address"
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem13.Size = New System.Drawing.Size(357, 34)
        Me.LayoutControlItem13.Text = "IP Address"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.upTimeout3
        Me.LayoutControlItem15.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem15.CustomizationFormText = "Timeout"
        Me.LayoutControlItem15.Location = New System.Drawing.Point(357, 68)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem15.Size = New System.Drawing.Size(275, 34)
        Me.LayoutControlItem15.Text = "Timeout"
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.btnProgram3
        Me.LayoutControlItem21.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem21.CustomizationFormText = "LayoutControlItem5"
        Me.LayoutControlItem21.Location = New System.Drawing.Point(263, 250)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(269, 26)
        Me.LayoutControlItem21.Text = "LayoutControlItem5"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.btnDelete3
        Me.LayoutControlItem22.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem22.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem22.Location = New System.Drawing.Point(532, 250)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(257, 26)
        Me.LayoutControlItem22.Text = "LayoutControlItem6"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.btnCheck3
        Me.LayoutControlItem23.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem23.CustomizationFormText = "LayoutControlItem7"
        Me.LayoutControlItem23.Location = New System.Drawing.Point(789, 250)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(259, 26)
        Me.LayoutControlItem23.Text = "LayoutControlItem7"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.upPort3
        Me.LayoutControlItem14.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem14.CustomizationFormText = "Port"
        Me.LayoutControlItem14.Location = New System.Drawing.Point(357, 34)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem14.Size = New System.Drawing.Size(275, 34)
        Me.LayoutControlItem14.Text = "Port"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.chkActive3
        Me.LayoutControlItem19.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem19.CustomizationFormText = "LayoutControlItem4"
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 68)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem19.Size = New System.Drawing.Size(357, 34)
        Me.LayoutControlItem19.Text = "LayoutControlItem4"
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.eftPosDesc3
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem18.Size = New System.Drawing.Size(632, 34)
        Me.LayoutControlItem18.Text = "Περιγραφή "
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.btnRead3
        Me.LayoutControlItem17.Location = New System.Drawing.Point(0, 250)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(263, 26)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.radioProtocol3
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem20.Size = New System.Drawing.Size(632, 87)
        Me.LayoutControlItem20.Text = "Protocol"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(72, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 223)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(632, 27)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem33
        '
        Me.LayoutControlItem33.Control = Me.bitmapIndex3_1
        Me.LayoutControlItem33.Location = New System.Drawing.Point(0, 189)
        Me.LayoutControlItem33.Name = "LayoutControlItem33"
        Me.LayoutControlItem33.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem33.Size = New System.Drawing.Size(220, 34)
        Me.LayoutControlItem33.Text = "Bitmap Index 1"
        Me.LayoutControlItem33.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlGroup9
        '
        Me.LayoutControlGroup9.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.layPayments3})
        Me.LayoutControlGroup9.Location = New System.Drawing.Point(632, 0)
        Me.LayoutControlGroup9.Name = "LayoutControlGroup9"
        Me.LayoutControlGroup9.Size = New System.Drawing.Size(241, 250)
        Me.LayoutControlGroup9.Text = "Πληρωμές"
        '
        'layPayments3
        '
        Me.layPayments3.Control = Me.chkPayments3
        Me.layPayments3.Location = New System.Drawing.Point(0, 0)
        Me.layPayments3.Name = "layPayments3"
        Me.layPayments3.Size = New System.Drawing.Size(217, 205)
        Me.layPayments3.TextSize = New System.Drawing.Size(0, 0)
        Me.layPayments3.TextVisible = False
        '
        'LayoutControlGroup10
        '
        Me.LayoutControlGroup10.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem42})
        Me.LayoutControlGroup10.Location = New System.Drawing.Point(873, 0)
        Me.LayoutControlGroup10.Name = "LayoutControlGroup10"
        Me.LayoutControlGroup10.Size = New System.Drawing.Size(175, 250)
        Me.LayoutControlGroup10.Text = "Ενεργές συναλλαγές"
        '
        'LayoutControlItem42
        '
        Me.LayoutControlItem42.Control = Me.chkSynallages3
        Me.LayoutControlItem42.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem42.Name = "LayoutControlItem42"
        Me.LayoutControlItem42.Size = New System.Drawing.Size(151, 205)
        Me.LayoutControlItem42.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem42.TextVisible = False
        '
        'LayoutControlItem46
        '
        Me.LayoutControlItem46.Control = Me.bitmapIndex3_2
        Me.LayoutControlItem46.Location = New System.Drawing.Point(220, 189)
        Me.LayoutControlItem46.Name = "LayoutControlItem46"
        Me.LayoutControlItem46.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem46.Size = New System.Drawing.Size(217, 34)
        Me.LayoutControlItem46.Text = "Bitmap Index 2"
        Me.LayoutControlItem46.TextSize = New System.Drawing.Size(72, 13)
        '
        'LayoutControlItem47
        '
        Me.LayoutControlItem47.Control = Me.bitmapIndex3_3
        Me.LayoutControlItem47.Location = New System.Drawing.Point(437, 189)
        Me.LayoutControlItem47.Name = "LayoutControlItem47"
        Me.LayoutControlItem47.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem47.Size = New System.Drawing.Size(195, 34)
        Me.LayoutControlItem47.Text = "Bitmap Index 3"
        Me.LayoutControlItem47.TextSize = New System.Drawing.Size(72, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 315)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(1072, 12)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 644)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(1072, 10)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.eftPosDesc1
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 136)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem8.Size = New System.Drawing.Size(596, 34)
        Me.LayoutControlItem8.Text = "EFTPos Περιγραφή"
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(90, 13)
        '
        'RadioButton21
        '
        Me.RadioButton21.Location = New System.Drawing.Point(450, 857)
        Me.RadioButton21.Name = "RadioButton21"
        Me.RadioButton21.Size = New System.Drawing.Size(306, 25)
        Me.RadioButton21.TabIndex = 12
        Me.RadioButton21.TabStop = True
        Me.RadioButton21.Text = "VAR-2"
        Me.RadioButton21.UseVisualStyleBackColor = True
        '
        'RadioButton11
        '
        Me.RadioButton11.Location = New System.Drawing.Point(205, 857)
        Me.RadioButton11.Name = "RadioButton11"
        Me.RadioButton11.Size = New System.Drawing.Size(241, 25)
        Me.RadioButton11.TabIndex = 11
        Me.RadioButton11.TabStop = True
        Me.RadioButton11.Text = "VAR-1"
        Me.RadioButton11.UseVisualStyleBackColor = True
        '
        'LayoutControlItem34
        '
        Me.LayoutControlItem34.Control = Me.RadioButton11
        Me.LayoutControlItem34.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem34.CustomizationFormText = "LayoutControlItem31"
        Me.LayoutControlItem34.Location = New System.Drawing.Point(193, 845)
        Me.LayoutControlItem34.Name = "LayoutControlItem34"
        Me.LayoutControlItem34.Size = New System.Drawing.Size(245, 29)
        Me.LayoutControlItem34.Text = "LayoutControlItem31"
        Me.LayoutControlItem34.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem34.TextVisible = False
        '
        'LayoutControlItem35
        '
        Me.LayoutControlItem35.Control = Me.RadioButton21
        Me.LayoutControlItem35.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem35.CustomizationFormText = "LayoutControlItem32"
        Me.LayoutControlItem35.Location = New System.Drawing.Point(438, 845)
        Me.LayoutControlItem35.Name = "LayoutControlItem35"
        Me.LayoutControlItem35.Size = New System.Drawing.Size(310, 29)
        Me.LayoutControlItem35.Text = "LayoutControlItem32"
        Me.LayoutControlItem35.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem35.TextVisible = False
        '
        'RadioButton22
        '
        Me.RadioButton22.Location = New System.Drawing.Point(450, 886)
        Me.RadioButton22.Name = "RadioButton22"
        Me.RadioButton22.Size = New System.Drawing.Size(306, 25)
        Me.RadioButton22.TabIndex = 12
        Me.RadioButton22.TabStop = True
        Me.RadioButton22.Text = "VAR-2"
        Me.RadioButton22.UseVisualStyleBackColor = True
        '
        'Protocol2
        '
        Me.Protocol2.Location = New System.Drawing.Point(12, 886)
        Me.Protocol2.Margin = New System.Windows.Forms.Padding(3)
        Me.Protocol2.Name = "Protocol2"
        Me.Protocol2.Padding = New System.Windows.Forms.Padding(7)
        Me.Protocol2.Size = New System.Drawing.Size(189, 25)
        Me.Protocol2.TabIndex = 13
        Me.Protocol2.Text = "Protocol"
        '
        'RadioButton12
        '
        Me.RadioButton12.Location = New System.Drawing.Point(205, 886)
        Me.RadioButton12.Name = "RadioButton12"
        Me.RadioButton12.Size = New System.Drawing.Size(241, 25)
        Me.RadioButton12.TabIndex = 11
        Me.RadioButton12.TabStop = True
        Me.RadioButton12.Text = "VAR-1"
        Me.RadioButton12.UseVisualStyleBackColor = True
        '
        'LayoutControlItem37
        '
        Me.LayoutControlItem37.Control = Me.RadioButton12
        Me.LayoutControlItem37.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem37.CustomizationFormText = "LayoutControlItem31"
        Me.LayoutControlItem37.Location = New System.Drawing.Point(193, 874)
        Me.LayoutControlItem37.Name = "LayoutControlItem37"
        Me.LayoutControlItem37.Size = New System.Drawing.Size(245, 29)
        Me.LayoutControlItem37.Text = "LayoutControlItem31"
        Me.LayoutControlItem37.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem37.TextVisible = False
        '
        'LayoutControlItem38
        '
        Me.LayoutControlItem38.Control = Me.RadioButton22
        Me.LayoutControlItem38.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem38.CustomizationFormText = "LayoutControlItem32"
        Me.LayoutControlItem38.Location = New System.Drawing.Point(438, 874)
        Me.LayoutControlItem38.Name = "LayoutControlItem38"
        Me.LayoutControlItem38.Size = New System.Drawing.Size(310, 29)
        Me.LayoutControlItem38.Text = "LayoutControlItem32"
        Me.LayoutControlItem38.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem38.TextVisible = False
        '
        'LayoutControlItem39
        '
        Me.LayoutControlItem39.Control = Me.Protocol2
        Me.LayoutControlItem39.ControlAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.LayoutControlItem39.CustomizationFormText = "LayoutControlItem33"
        Me.LayoutControlItem39.Location = New System.Drawing.Point(0, 874)
        Me.LayoutControlItem39.Name = "LayoutControlItem39"
        Me.LayoutControlItem39.Size = New System.Drawing.Size(193, 29)
        Me.LayoutControlItem39.Text = "LayoutControlItem33"
        Me.LayoutControlItem39.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem39.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.GroupBordersVisible = False
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 628)
        Me.LayoutControlGroup2.Name = "LayoutRootGroupForRestore"
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(579, 59)
        Me.LayoutControlGroup2.Tag = "LayoutRootGroupForRestore"
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 5000
        Me.ToolTip1.AutoPopDelay = 3500
        Me.ToolTip1.BackColor = System.Drawing.SystemColors.GradientInactiveCaption
        Me.ToolTip1.InitialDelay = 5000
        Me.ToolTip1.ReshowDelay = 100000
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 102)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(550, 60)
        Me.LayoutControlItem11.Text = "Protocol"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(104, 13)
        '
        'radioProtocol4
        '
        Me.radioProtocol4.EditValue = CShort(1)
        Me.radioProtocol4.Location = New System.Drawing.Point(132, 699)
        Me.radioProtocol4.Name = "radioProtocol4"
        Me.radioProtocol4.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(1), "VAR-1"), New DevExpress.XtraEditors.Controls.RadioGroupItem(CShort(2), "VAR-2")})
        Me.radioProtocol4.Size = New System.Drawing.Size(438, 50)
        Me.radioProtocol4.StyleController = Me.LayoutControl1
        Me.radioProtocol4.TabIndex = 15
        Me.radioProtocol4.Tag = "3"
        '
        'frmEftPos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1092, 995)
        Me.Controls.Add(Me.LayoutControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEftPos"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προγραμματισμός EFTPos"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.bitmapIndex3_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex1_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSynallages3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSynallages2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSynallages1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex3_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bitmapIndex1_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioProtocol3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioProtocol2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioProtocol1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayments3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayments2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPayments1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upTimeout1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upPort1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upTimeout2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upPort2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upPort3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upTimeout3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eftPosDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numeric, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layPayments1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem40, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem43, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layPayments2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layPayments3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem47, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radioProtocol4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

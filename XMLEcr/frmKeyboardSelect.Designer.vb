<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeyboardSelect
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.cmbGroups = New System.Windows.Forms.ComboBox()
        Me.cmbDropDown = New System.Windows.Forms.ComboBox()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOk = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.layDrop = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Γκρουπ = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layDrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Γκρουπ, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.cmbGroups)
        Me.LayoutControl1.Controls.Add(Me.cmbDropDown)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.btnOk)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.OptionsCustomizationForm.DesignTimeCustomizationFormPositionAndSize = New System.Drawing.Rectangle(427, 115, 250, 350)
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(381, 173)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'cmbGroups
        '
        Me.cmbGroups.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGroups.FormattingEnabled = True
        Me.cmbGroups.Items.AddRange(New Object() {"Παρακαλώ επιλέξτε...", "Τμήματα", "Είδη", "Τρόποι πληρωμής", "Εκπτώσεις / Αυξήσεις", "Λειτουργίες", "Αναφορές", "Link4All", "Τραπέζι", "Σερβιτόρος"})
        Me.cmbGroups.Location = New System.Drawing.Point(56, 15)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(310, 21)
        Me.cmbGroups.TabIndex = 13
        '
        'cmbDropDown
        '
        Me.cmbDropDown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDropDown.FormattingEnabled = True
        Me.cmbDropDown.Location = New System.Drawing.Point(56, 46)
        Me.cmbDropDown.Name = "cmbDropDown"
        Me.cmbDropDown.Size = New System.Drawing.Size(310, 21)
        Me.cmbDropDown.TabIndex = 12
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(195, 122)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(171, 36)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Ακύρωση"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(15, 122)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(170, 36)
        Me.btnOk.StyleController = Me.LayoutControl1
        Me.btnOk.TabIndex = 7
        Me.btnOk.Text = "Προγραμματισμός"
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem2, Me.EmptySpaceItem1, Me.layDrop, Me.Γκρουπ})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(381, 173)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnOk
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 107)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(0, 46)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(32, 46)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(180, 46)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnCancel
        Me.LayoutControlItem2.Location = New System.Drawing.Point(180, 107)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(0, 46)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(81, 46)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(181, 46)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 62)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(361, 45)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'layDrop
        '
        Me.layDrop.Control = Me.cmbDropDown
        Me.layDrop.Location = New System.Drawing.Point(0, 31)
        Me.layDrop.Name = "layDrop"
        Me.layDrop.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layDrop.Size = New System.Drawing.Size(361, 31)
        Me.layDrop.TextSize = New System.Drawing.Size(37, 13)
        '
        'Γκρουπ
        '
        Me.Γκρουπ.Control = Me.cmbGroups
        Me.Γκρουπ.Location = New System.Drawing.Point(0, 0)
        Me.Γκρουπ.Name = "Γκρουπ"
        Me.Γκρουπ.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.Γκρουπ.Size = New System.Drawing.Size(361, 31)
        Me.Γκρουπ.TextSize = New System.Drawing.Size(37, 13)
        '
        'frmKeyboardSelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(381, 173)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmKeyboardSelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προγραμματισμός πλήκτρου"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layDrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Γκρουπ, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnOk As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents cmbGroups As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDropDown As System.Windows.Forms.ComboBox
    Friend WithEvents layDrop As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents Γκρουπ As DevExpress.XtraLayout.LayoutControlItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Stoixeia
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
        Me.txtQrCodeUrl = New System.Windows.Forms.TextBox()
        Me.txtPort = New DevExpress.XtraEditors.TextEdit()
        Me.btnReadAFM = New DevExpress.XtraEditors.SimpleButton()
        Me.txtAFM = New DevExpress.XtraEditors.TextEdit()
        Me.btnProgram = New DevExpress.XtraEditors.SimpleButton()
        Me.txtKey = New System.Windows.Forms.TextBox()
        Me.txtServerLink = New DevExpress.XtraEditors.TextEdit()
        Me.chkEnableDisable = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAFM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServerLink.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnableDisable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.txtQrCodeUrl)
        Me.LayoutControl1.Controls.Add(Me.txtPort)
        Me.LayoutControl1.Controls.Add(Me.btnReadAFM)
        Me.LayoutControl1.Controls.Add(Me.txtAFM)
        Me.LayoutControl1.Controls.Add(Me.btnProgram)
        Me.LayoutControl1.Controls.Add(Me.txtKey)
        Me.LayoutControl1.Controls.Add(Me.txtServerLink)
        Me.LayoutControl1.Controls.Add(Me.chkEnableDisable)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(447, 262)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtQrCodeUrl
        '
        Me.txtQrCodeUrl.Location = New System.Drawing.Point(115, 188)
        Me.txtQrCodeUrl.Name = "txtQrCodeUrl"
        Me.txtQrCodeUrl.Size = New System.Drawing.Size(315, 20)
        Me.txtQrCodeUrl.TabIndex = 20
        '
        'txtPort
        '
        Me.txtPort.EditValue = "80"
        Me.txtPort.Location = New System.Drawing.Point(115, 120)
        Me.txtPort.Name = "txtPort"
        Me.txtPort.Properties.EditFormat.FormatString = "{0}"
        Me.txtPort.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        Me.txtPort.Size = New System.Drawing.Size(315, 20)
        Me.txtPort.StyleController = Me.LayoutControl1
        Me.txtPort.TabIndex = 19
        '
        'btnReadAFM
        '
        Me.btnReadAFM.Location = New System.Drawing.Point(321, 50)
        Me.btnReadAFM.Name = "btnReadAFM"
        Me.btnReadAFM.Size = New System.Drawing.Size(109, 22)
        Me.btnReadAFM.StyleController = Me.LayoutControl1
        Me.btnReadAFM.TabIndex = 18
        Me.btnReadAFM.Text = "Ανάγνωση στοιχείων"
        '
        'txtAFM
        '
        Me.txtAFM.Location = New System.Drawing.Point(115, 50)
        Me.txtAFM.Name = "txtAFM"
        Me.txtAFM.Size = New System.Drawing.Size(192, 20)
        Me.txtAFM.StyleController = Me.LayoutControl1
        Me.txtAFM.TabIndex = 17
        '
        'btnProgram
        '
        Me.btnProgram.Location = New System.Drawing.Point(17, 222)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(413, 23)
        Me.btnProgram.StyleController = Me.LayoutControl1
        Me.btnProgram.TabIndex = 15
        Me.btnProgram.Text = "Αποστολή στοιχείων"
        '
        'txtKey
        '
        Me.txtKey.Location = New System.Drawing.Point(115, 154)
        Me.txtKey.MaxLength = 64
        Me.txtKey.Name = "txtKey"
        Me.txtKey.Size = New System.Drawing.Size(315, 20)
        Me.txtKey.TabIndex = 14
        '
        'txtServerLink
        '
        Me.txtServerLink.EditValue = "http://www1.gsis.gr/eafdss/myweb/websend.php"
        Me.txtServerLink.Location = New System.Drawing.Point(115, 86)
        Me.txtServerLink.Name = "txtServerLink"
        Me.txtServerLink.Size = New System.Drawing.Size(315, 20)
        Me.txtServerLink.StyleController = Me.LayoutControl1
        Me.txtServerLink.TabIndex = 12
        '
        'chkEnableDisable
        '
        Me.chkEnableDisable.Location = New System.Drawing.Point(17, 17)
        Me.chkEnableDisable.Name = "chkEnableDisable"
        Me.chkEnableDisable.Properties.Caption = "Ενεργοποίηση"
        Me.chkEnableDisable.Size = New System.Drawing.Size(413, 19)
        Me.chkEnableDisable.StyleController = Me.LayoutControl1
        Me.chkEnableDisable.TabIndex = 9
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem1, Me.LayoutControlItem3, Me.LayoutControlItem4, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem2, Me.LayoutControlItem5})
        Me.LayoutControlGroup1.Name = "Root"
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(447, 262)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.chkEnableDisable
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem6.Size = New System.Drawing.Size(427, 33)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtServerLink
        Me.LayoutControlItem1.CustomizationFormText = "Server Link"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(427, 34)
        Me.LayoutControlItem1.Text = "Διεύθυνση Γ.Γ.Π.Σ."
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtKey
        Me.LayoutControlItem3.CustomizationFormText = "Key"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 137)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(427, 34)
        Me.LayoutControlItem3.Text = "Κλειδάριθμος"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnProgram
        Me.LayoutControlItem4.CustomizationFormText = "Προγραμματισμός"
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 205)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(110, 36)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem4.Size = New System.Drawing.Size(427, 37)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.Text = "Προγραμματισμός"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.txtAFM
        Me.LayoutControlItem8.CustomizationFormText = "Α.Φ.Μ."
        Me.LayoutControlItem8.Location = New System.Drawing.Point(0, 33)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem8.Size = New System.Drawing.Size(304, 36)
        Me.LayoutControlItem8.Text = "Α.Φ.Μ."
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.btnReadAFM
        Me.LayoutControlItem9.CustomizationFormText = "LayoutControlItem9"
        Me.LayoutControlItem9.Location = New System.Drawing.Point(304, 33)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem9.Size = New System.Drawing.Size(123, 36)
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtPort
        Me.LayoutControlItem2.CustomizationFormText = "Θύρα (Port)"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 103)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(427, 34)
        Me.LayoutControlItem2.Text = "Θύρα (Port)"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(94, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtQrCodeUrl
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 171)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Padding = New DevExpress.XtraLayout.Utils.Padding(7, 7, 7, 7)
        Me.LayoutControlItem5.Size = New System.Drawing.Size(427, 34)
        Me.LayoutControlItem5.Text = "QR Code URL"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(94, 13)
        '
        'Stoixeia
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(447, 262)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Stoixeia"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Στοιχεία Γ.Γ.Π.Σ."
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAFM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServerLink.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnableDisable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnProgram As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtKey As System.Windows.Forms.TextBox
    Friend WithEvents txtServerLink As DevExpress.XtraEditors.TextEdit
    Friend WithEvents chkEnableDisable As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtAFM As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnReadAFM As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtPort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtQrCodeUrl As TextBox
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
End Class

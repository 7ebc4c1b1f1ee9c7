<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Me.HyperLinkEdit2 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.lblFax = New DevExpress.XtraEditors.LabelControl()
        Me.lblTelephone = New DevExpress.XtraEditors.LabelControl()
        Me.lblAddress = New DevExpress.XtraEditors.LabelControl()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.HyperLinkEdit1 = New DevExpress.XtraEditors.HyperLinkEdit()
        Me.lblVersion = New DevExpress.XtraEditors.LabelControl()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layAddress = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layTelephone = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layFax = New DevExpress.XtraLayout.LayoutControlItem()
        Me.layGoTo = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.HyperLinkEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layTelephone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.layGoTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.Controls.Add(Me.HyperLinkEdit2)
        Me.LayoutControl1.Controls.Add(Me.lblFax)
        Me.LayoutControl1.Controls.Add(Me.lblTelephone)
        Me.LayoutControl1.Controls.Add(Me.lblAddress)
        Me.LayoutControl1.Controls.Add(Me.LabelControl1)
        Me.LayoutControl1.Controls.Add(Me.HyperLinkEdit1)
        Me.LayoutControl1.Controls.Add(Me.lblVersion)
        Me.LayoutControl1.Controls.Add(Me.PictureEdit1)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.LayoutControlGroup1
        Me.LayoutControl1.Size = New System.Drawing.Size(382, 204)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'HyperLinkEdit2
        '
        Me.HyperLinkEdit2.EditValue = "http://maps.google.com/maps?q=Example+Street+1,+Example+City&hl=en&hnear=Example" & _
            "+Street+1,+Example+City+00000&t=m&vpsrc=0&z=17&iwloc=r0"
        Me.HyperLinkEdit2.Location = New System.Drawing.Point(226, 92)
        Me.HyperLinkEdit2.Name = "HyperLinkEdit2"
        Me.HyperLinkEdit2.Properties.AllowFocused = False
        Me.HyperLinkEdit2.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HyperLinkEdit2.Properties.Appearance.Options.UseBackColor = True
        Me.HyperLinkEdit2.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit2.Size = New System.Drawing.Size(146, 18)
        Me.HyperLinkEdit2.StyleController = Me.LayoutControl1
        Me.HyperLinkEdit2.TabIndex = 14
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(226, 143)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(146, 13)
        Me.lblFax.StyleController = Me.LayoutControl1
        Me.lblFax.TabIndex = 13
        Me.lblFax.Text = "(+30) 210 0000001"
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(226, 120)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(146, 13)
        Me.lblTelephone.StyleController = Me.LayoutControl1
        Me.lblTelephone.TabIndex = 12
        Me.lblTelephone.Text = "(+30) 210 0000000"
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(226, 56)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(146, 26)
        Me.lblAddress.StyleController = Me.LayoutControl1
        Me.lblAddress.TabIndex = 11
        Me.lblAddress.Text = "LINE 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "LINE 2"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.LabelControl1.Location = New System.Drawing.Point(159, 33)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(213, 13)
        Me.LabelControl1.StyleController = Me.LayoutControl1
        Me.LabelControl1.TabIndex = 10
        Me.LabelControl1.Text = "Example Systems Ltd."
        '
        'HyperLinkEdit1
        '
        Me.HyperLinkEdit1.EditValue = "http://www.example-company.example"
        Me.HyperLinkEdit1.Location = New System.Drawing.Point(159, 176)
        Me.HyperLinkEdit1.Name = "HyperLinkEdit1"
        Me.HyperLinkEdit1.Properties.AllowFocused = False
        Me.HyperLinkEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.HyperLinkEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.HyperLinkEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.HyperLinkEdit1.Size = New System.Drawing.Size(213, 18)
        Me.HyperLinkEdit1.StyleController = Me.LayoutControl1
        Me.HyperLinkEdit1.TabIndex = 9
        '
        'lblVersion
        '
        Me.lblVersion.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblVersion.Location = New System.Drawing.Point(159, 10)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(213, 13)
        Me.lblVersion.StyleController = Me.LayoutControl1
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "lblVersion"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.MAT
        Me.PictureEdit1.Location = New System.Drawing.Point(10, 10)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.PictureEdit1.Properties.Appearance.Options.UseBackColor = True
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Zoom
        Me.PictureEdit1.Size = New System.Drawing.Size(139, 184)
        Me.PictureEdit1.StyleController = Me.LayoutControl1
        Me.PictureEdit1.TabIndex = 4
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.CustomizationFormText = "LayoutControlGroup1"
        Me.LayoutControlGroup1.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.LayoutControlGroup1.GroupBordersVisible = False
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem6, Me.LayoutControlItem3, Me.layAddress, Me.layTelephone, Me.layFax, Me.layGoTo, Me.EmptySpaceItem1})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(382, 204)
        Me.LayoutControlGroup1.TextVisible = False
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.PictureEdit1
        Me.LayoutControlItem1.CustomizationFormText = "LayoutControlItem1"
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem1.Size = New System.Drawing.Size(149, 194)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.lblVersion
        Me.LayoutControlItem2.CustomizationFormText = "LayoutControlItem2"
        Me.LayoutControlItem2.Location = New System.Drawing.Point(149, 0)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(76, 23)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem2.Size = New System.Drawing.Size(223, 23)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.HyperLinkEdit1
        Me.LayoutControlItem6.CustomizationFormText = "LayoutControlItem6"
        Me.LayoutControlItem6.Location = New System.Drawing.Point(149, 166)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem6.Size = New System.Drawing.Size(223, 28)
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem6.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.LabelControl1
        Me.LayoutControlItem3.CustomizationFormText = "LayoutControlItem3"
        Me.LayoutControlItem3.Location = New System.Drawing.Point(149, 23)
        Me.LayoutControlItem3.MinSize = New System.Drawing.Size(76, 23)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.LayoutControlItem3.Size = New System.Drawing.Size(223, 23)
        Me.LayoutControlItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'layAddress
        '
        Me.layAddress.Control = Me.lblAddress
        Me.layAddress.CustomizationFormText = "layAddress"
        Me.layAddress.Location = New System.Drawing.Point(149, 46)
        Me.layAddress.MinSize = New System.Drawing.Size(76, 23)
        Me.layAddress.Name = "layAddress"
        Me.layAddress.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layAddress.Size = New System.Drawing.Size(223, 36)
        Me.layAddress.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layAddress.TextSize = New System.Drawing.Size(64, 13)
        Me.layAddress.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'layTelephone
        '
        Me.layTelephone.Control = Me.lblTelephone
        Me.layTelephone.CustomizationFormText = "layTelephone"
        Me.layTelephone.Location = New System.Drawing.Point(149, 110)
        Me.layTelephone.MinSize = New System.Drawing.Size(76, 23)
        Me.layTelephone.Name = "layTelephone"
        Me.layTelephone.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layTelephone.Size = New System.Drawing.Size(223, 23)
        Me.layTelephone.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layTelephone.TextSize = New System.Drawing.Size(64, 13)
        Me.layTelephone.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'layFax
        '
        Me.layFax.Control = Me.lblFax
        Me.layFax.CustomizationFormText = "layFax"
        Me.layFax.Location = New System.Drawing.Point(149, 133)
        Me.layFax.MinSize = New System.Drawing.Size(76, 23)
        Me.layFax.Name = "layFax"
        Me.layFax.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layFax.Size = New System.Drawing.Size(223, 23)
        Me.layFax.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.layFax.TextSize = New System.Drawing.Size(64, 13)
        Me.layFax.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'layGoTo
        '
        Me.layGoTo.Control = Me.HyperLinkEdit2
        Me.layGoTo.CustomizationFormText = "Go to..."
        Me.layGoTo.Location = New System.Drawing.Point(149, 82)
        Me.layGoTo.Name = "layGoTo"
        Me.layGoTo.Padding = New DevExpress.XtraLayout.Utils.Padding(5, 5, 5, 5)
        Me.layGoTo.Size = New System.Drawing.Size(223, 28)
        Me.layGoTo.Text = "Find us..."
        Me.layGoTo.TextSize = New System.Drawing.Size(64, 13)
        Me.layGoTo.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.CustomizationFormText = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(149, 156)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(223, 10)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(382, 204)
        Me.Controls.Add(Me.LayoutControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.HyperLinkEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HyperLinkEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layTelephone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.layGoTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents HyperLinkEdit1 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents lblVersion As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblTelephone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents lblAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layAddress As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents layTelephone As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents lblFax As DevExpress.XtraEditors.LabelControl
    Friend WithEvents layFax As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents HyperLinkEdit2 As DevExpress.XtraEditors.HyperLinkEdit
    Friend WithEvents layGoTo As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class

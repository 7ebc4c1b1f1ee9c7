<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIssuerInfo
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
        Me.lblName = New DevExpress.XtraEditors.LabelControl()
        Me.txtName = New DevExpress.XtraEditors.TextEdit()
        Me.lblActivity = New DevExpress.XtraEditors.LabelControl()
        Me.txtActivity = New DevExpress.XtraEditors.TextEdit()
        Me.lblAddress = New DevExpress.XtraEditors.LabelControl()
        Me.txtAddress = New DevExpress.XtraEditors.TextEdit()
        Me.lblCity = New DevExpress.XtraEditors.LabelControl()
        Me.txtCity = New DevExpress.XtraEditors.TextEdit()
        Me.lblAfm = New DevExpress.XtraEditors.LabelControl()
        Me.txtAfm = New DevExpress.XtraEditors.TextEdit()
        Me.lblDoy = New DevExpress.XtraEditors.LabelControl()
        Me.txtDoy = New DevExpress.XtraEditors.TextEdit()
        Me.lblPhone = New DevExpress.XtraEditors.LabelControl()
        Me.txtPhone = New DevExpress.XtraEditors.TextEdit()
        Me.btnRead = New DevExpress.XtraEditors.SimpleButton()
        Me.btnProgram = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(20, 23)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(110, 13)
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(140, 20)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(320, 20)
        Me.txtName.TabIndex = 0
        '
        'lblActivity
        '
        Me.lblActivity.Location = New System.Drawing.Point(20, 53)
        Me.lblActivity.Name = "lblActivity"
        Me.lblActivity.Size = New System.Drawing.Size(110, 13)
        '
        'txtActivity
        '
        Me.txtActivity.Location = New System.Drawing.Point(140, 50)
        Me.txtActivity.Name = "txtActivity"
        Me.txtActivity.Size = New System.Drawing.Size(320, 20)
        Me.txtActivity.TabIndex = 1
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(20, 83)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(110, 13)
        '
        'txtAddress
        '
        Me.txtAddress.Location = New System.Drawing.Point(140, 80)
        Me.txtAddress.Name = "txtAddress"
        Me.txtAddress.Size = New System.Drawing.Size(320, 20)
        Me.txtAddress.TabIndex = 2
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(20, 113)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(110, 13)
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(140, 110)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(320, 20)
        Me.txtCity.TabIndex = 3
        '
        'lblAfm
        '
        Me.lblAfm.Location = New System.Drawing.Point(20, 143)
        Me.lblAfm.Name = "lblAfm"
        Me.lblAfm.Size = New System.Drawing.Size(110, 13)
        '
        'txtAfm
        '
        Me.txtAfm.Location = New System.Drawing.Point(140, 140)
        Me.txtAfm.Name = "txtAfm"
        Me.txtAfm.Size = New System.Drawing.Size(320, 20)
        Me.txtAfm.TabIndex = 4
        '
        'lblDoy
        '
        Me.lblDoy.Location = New System.Drawing.Point(20, 173)
        Me.lblDoy.Name = "lblDoy"
        Me.lblDoy.Size = New System.Drawing.Size(110, 13)
        '
        'txtDoy
        '
        Me.txtDoy.Location = New System.Drawing.Point(140, 170)
        Me.txtDoy.Name = "txtDoy"
        Me.txtDoy.Size = New System.Drawing.Size(320, 20)
        Me.txtDoy.TabIndex = 5
        '
        'lblPhone
        '
        Me.lblPhone.Location = New System.Drawing.Point(20, 203)
        Me.lblPhone.Name = "lblPhone"
        Me.lblPhone.Size = New System.Drawing.Size(110, 13)
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(140, 200)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(320, 20)
        Me.txtPhone.TabIndex = 6
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(140, 240)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(155, 23)
        Me.btnRead.TabIndex = 7
        '
        'btnProgram
        '
        Me.btnProgram.Location = New System.Drawing.Point(305, 240)
        Me.btnProgram.Name = "btnProgram"
        Me.btnProgram.Size = New System.Drawing.Size(155, 23)
        Me.btnProgram.TabIndex = 8
        '
        'frmIssuerInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 285)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.lblActivity)
        Me.Controls.Add(Me.txtActivity)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblAfm)
        Me.Controls.Add(Me.txtAfm)
        Me.Controls.Add(Me.lblDoy)
        Me.Controls.Add(Me.txtDoy)
        Me.Controls.Add(Me.lblPhone)
        Me.Controls.Add(Me.txtPhone)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnProgram)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIssuerInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblName As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblActivity As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtActivity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAddress As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAddress As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblCity As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtCity As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblAfm As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtAfm As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDoy As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtDoy As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPhone As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPhone As DevExpress.XtraEditors.TextEdit
    Friend WithEvents btnRead As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnProgram As DevExpress.XtraEditors.SimpleButton
End Class

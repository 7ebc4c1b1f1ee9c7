<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConnection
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
        Me.rdVia = New DevExpress.XtraEditors.RadioGroup()
        Me.lblPort = New DevExpress.XtraEditors.LabelControl()
        Me.cmbPort = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblBaud = New DevExpress.XtraEditors.LabelControl()
        Me.cmbBaud = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.lblIP = New DevExpress.XtraEditors.LabelControl()
        Me.txtIP = New DevExpress.XtraEditors.TextEdit()
        Me.lblUdpPort = New DevExpress.XtraEditors.LabelControl()
        Me.txtUdpPort = New DevExpress.XtraEditors.TextEdit()
        Me.lblUser = New DevExpress.XtraEditors.LabelControl()
        Me.txtUser = New DevExpress.XtraEditors.TextEdit()
        Me.lblPassword = New DevExpress.XtraEditors.LabelControl()
        Me.txtPassword = New DevExpress.XtraEditors.TextEdit()
        Me.lblDevice = New DevExpress.XtraEditors.LabelControl()
        Me.cmbDevice = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.btnLogin = New DevExpress.XtraEditors.SimpleButton()
        Me.btnConnect = New DevExpress.XtraEditors.SimpleButton()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.rdVia.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbBaud.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUdpPort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUser.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rdVia
        '
        Me.rdVia.Location = New System.Drawing.Point(12, 12)
        Me.rdVia.Name = "rdVia"
        Me.rdVia.Properties.Columns = 2
        Me.rdVia.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.RadioGroupItem() {New DevExpress.XtraEditors.Controls.RadioGroupItem(0, "Σειριακή θύρα"), New DevExpress.XtraEditors.Controls.RadioGroupItem(1, "Ethernet TCP"), New DevExpress.XtraEditors.Controls.RadioGroupItem(2, "Ethernet UDP"), New DevExpress.XtraEditors.Controls.RadioGroupItem(3, "Cloud")})
        Me.rdVia.Size = New System.Drawing.Size(396, 52)
        Me.rdVia.TabIndex = 0
        '
        'lblPort
        '
        Me.lblPort.Location = New System.Drawing.Point(12, 79)
        Me.lblPort.Name = "lblPort"
        Me.lblPort.Size = New System.Drawing.Size(130, 13)
        Me.lblPort.TabIndex = 1
        Me.lblPort.Text = "Θύρα"
        '
        'cmbPort
        '
        Me.cmbPort.Location = New System.Drawing.Point(150, 76)
        Me.cmbPort.Name = "cmbPort"
        Me.cmbPort.Size = New System.Drawing.Size(258, 20)
        Me.cmbPort.TabIndex = 2
        '
        'lblBaud
        '
        Me.lblBaud.Location = New System.Drawing.Point(12, 105)
        Me.lblBaud.Name = "lblBaud"
        Me.lblBaud.Size = New System.Drawing.Size(130, 13)
        Me.lblBaud.TabIndex = 3
        Me.lblBaud.Text = "Ταχύτητα"
        '
        'cmbBaud
        '
        Me.cmbBaud.Location = New System.Drawing.Point(150, 102)
        Me.cmbBaud.Name = "cmbBaud"
        Me.cmbBaud.Size = New System.Drawing.Size(258, 20)
        Me.cmbBaud.TabIndex = 4
        Me.cmbBaud.Properties.Items.AddRange(New Object() {"9600", "19200", "38400", "57600", "115200"})
        '
        'lblIP
        '
        Me.lblIP.Location = New System.Drawing.Point(12, 131)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.Size = New System.Drawing.Size(130, 13)
        Me.lblIP.TabIndex = 5
        Me.lblIP.Text = "Διεύθυνση IP"
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(150, 128)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(258, 20)
        Me.txtIP.TabIndex = 6
        '
        'lblUdpPort
        '
        Me.lblUdpPort.Location = New System.Drawing.Point(12, 157)
        Me.lblUdpPort.Name = "lblUdpPort"
        Me.lblUdpPort.Size = New System.Drawing.Size(130, 13)
        Me.lblUdpPort.TabIndex = 7
        Me.lblUdpPort.Text = "Θύρα UDP"
        '
        'txtUdpPort
        '
        Me.txtUdpPort.Location = New System.Drawing.Point(150, 154)
        Me.txtUdpPort.Name = "txtUdpPort"
        Me.txtUdpPort.Size = New System.Drawing.Size(258, 20)
        Me.txtUdpPort.TabIndex = 8
        '
        'lblUser
        '
        Me.lblUser.Location = New System.Drawing.Point(12, 183)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(130, 13)
        Me.lblUser.TabIndex = 9
        Me.lblUser.Text = "Χρήστης"
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(150, 180)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.Size = New System.Drawing.Size(258, 20)
        Me.txtUser.TabIndex = 10
        '
        'lblPassword
        '
        Me.lblPassword.Location = New System.Drawing.Point(12, 209)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(130, 13)
        Me.lblPassword.TabIndex = 11
        Me.lblPassword.Text = "Κωδικός"
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(150, 206)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(258, 20)
        Me.txtPassword.TabIndex = 12
        Me.txtPassword.Properties.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'lblDevice
        '
        Me.lblDevice.Location = New System.Drawing.Point(12, 261)
        Me.lblDevice.Name = "lblDevice"
        Me.lblDevice.Size = New System.Drawing.Size(130, 13)
        Me.lblDevice.TabIndex = 13
        Me.lblDevice.Text = "Συσκευή"
        '
        'cmbDevice
        '
        Me.cmbDevice.Location = New System.Drawing.Point(150, 258)
        Me.cmbDevice.Name = "cmbDevice"
        Me.cmbDevice.Size = New System.Drawing.Size(258, 20)
        Me.cmbDevice.TabIndex = 14
        '
        'btnLogin
        '
        Me.btnLogin.Location = New System.Drawing.Point(150, 232)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(258, 22)
        Me.btnLogin.TabIndex = 15
        Me.btnLogin.Text = "Σύνδεση στο cloud"
        '
        'btnConnect
        '
        Me.btnConnect.Location = New System.Drawing.Point(150, 290)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(125, 22)
        Me.btnConnect.TabIndex = 16
        Me.btnConnect.Text = "Σύνδεση"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(283, 290)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(125, 22)
        Me.btnClose.TabIndex = 17
        Me.btnClose.Text = "Κλείσιμο"
        '
        'frmConnection
        '
        Me.AcceptButton = Me.btnConnect
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(420, 324)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnConnect)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.cmbDevice)
        Me.Controls.Add(Me.lblDevice)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.txtUser)
        Me.Controls.Add(Me.lblUser)
        Me.Controls.Add(Me.txtUdpPort)
        Me.Controls.Add(Me.lblUdpPort)
        Me.Controls.Add(Me.txtIP)
        Me.Controls.Add(Me.lblIP)
        Me.Controls.Add(Me.cmbBaud)
        Me.Controls.Add(Me.lblBaud)
        Me.Controls.Add(Me.cmbPort)
        Me.Controls.Add(Me.lblPort)
        Me.Controls.Add(Me.rdVia)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConnection"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ρυθμίσεις επικοινωνίας"
        CType(Me.rdVia.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbBaud.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUdpPort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUser.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbDevice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rdVia As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents lblPort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbPort As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblBaud As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbBaud As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents lblIP As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtIP As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUdpPort As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUdpPort As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblUser As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtUser As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblPassword As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPassword As DevExpress.XtraEditors.TextEdit
    Friend WithEvents lblDevice As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cmbDevice As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents btnLogin As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnConnect As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
End Class

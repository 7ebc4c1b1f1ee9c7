<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmActivateWebPages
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
        Me.chkServices = New DevExpress.XtraEditors.CheckedListBoxControl()
        Me.btnRead = New DevExpress.XtraEditors.SimpleButton()
        Me.btnActivate = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'chkServices
        '
        Me.chkServices.Location = New System.Drawing.Point(20, 20)
        Me.chkServices.Name = "chkServices"
        Me.chkServices.Size = New System.Drawing.Size(300, 90)
        Me.chkServices.TabIndex = 0
        '
        'btnRead
        '
        Me.btnRead.Location = New System.Drawing.Point(20, 120)
        Me.btnRead.Name = "btnRead"
        Me.btnRead.Size = New System.Drawing.Size(145, 23)
        Me.btnRead.TabIndex = 1
        '
        'btnActivate
        '
        Me.btnActivate.Location = New System.Drawing.Point(175, 120)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(145, 23)
        Me.btnActivate.TabIndex = 2
        '
        'frmActivateWebPages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(340, 160)
        Me.Controls.Add(Me.chkServices)
        Me.Controls.Add(Me.btnRead)
        Me.Controls.Add(Me.btnActivate)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmActivateWebPages"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents chkServices As DevExpress.XtraEditors.CheckedListBoxControl
    Friend WithEvents btnRead As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnActivate As DevExpress.XtraEditors.SimpleButton
End Class

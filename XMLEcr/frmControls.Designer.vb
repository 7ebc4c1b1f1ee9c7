<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmControls
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblNotActive = New DevExpress.XtraEditors.LabelControl()
        Me.SuspendLayout()
        '
        'lblNotActive
        '
        Me.lblNotActive.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.lblNotActive.Location = New System.Drawing.Point(24, 24)
        Me.lblNotActive.Name = "lblNotActive"
        Me.lblNotActive.Size = New System.Drawing.Size(300, 16)
        Me.lblNotActive.TabIndex = 0
        '
        'frmControls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 361)
        Me.Controls.Add(Me.lblNotActive)
        Me.Name = "frmControls"
        Me.Text = "frmControls"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblNotActive As DevExpress.XtraEditors.LabelControl
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKeyboard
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
        LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        DropDownButton32 = New DevExpress.XtraEditors.DropDownButton()
        DropDownButton33 = New DevExpress.XtraEditors.DropDownButton()
        LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' LayoutControlItem2
        ' 
        LayoutControlItem2.Location = New Point(207, 0)
        LayoutControlItem2.Name = "LayoutControlItem2"
        LayoutControlItem2.Size = New Size(208, 347)
        LayoutControlItem2.TextSize = New Size(50, 20)
        ' 
        ' DropDownButton32
        ' 
        DropDownButton32.Location = New Point(0, 0)
        DropDownButton32.Name = "DropDownButton32"
        DropDownButton32.Size = New Size(135, 23)
        DropDownButton32.TabIndex = 0
        ' 
        ' DropDownButton33
        ' 
        DropDownButton33.Location = New Point(0, 0)
        DropDownButton33.Name = "DropDownButton33"
        DropDownButton33.Size = New Size(135, 23)
        DropDownButton33.TabIndex = 0
        ' 
        ' LayoutControlItem5
        ' 
        LayoutControlItem5.Location = New Point(480, 0)
        LayoutControlItem5.Name = "LayoutControlItem5"
        LayoutControlItem5.Size = New Size(240, 617)
        LayoutControlItem5.TextSize = New Size(50, 20)
        ' 
        ' frmKeyboard
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(239, 209)
        MaximizeBox = False
        MinimizeBox = False
        Name = "frmKeyboard"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Μήνυμα"
        CType(LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
    End Sub

    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DropDownButton32 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents DropDownButton33 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmKeyboard5x7
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.DropDownButton32 = New DevExpress.XtraEditors.DropDownButton()
        Me.DropDownButton33 = New DevExpress.XtraEditors.DropDownButton()
        Me.b33 = New DevExpress.XtraEditors.SimpleButton()
        Me.b32 = New DevExpress.XtraEditors.SimpleButton()
        Me.b24 = New DevExpress.XtraEditors.SimpleButton()
        Me.b16 = New DevExpress.XtraEditors.SimpleButton()
        Me.b8 = New DevExpress.XtraEditors.SimpleButton()
        Me.b31 = New DevExpress.XtraEditors.SimpleButton()
        Me.b23 = New DevExpress.XtraEditors.SimpleButton()
        Me.b15 = New DevExpress.XtraEditors.SimpleButton()
        Me.b7 = New DevExpress.XtraEditors.SimpleButton()
        Me.b30 = New DevExpress.XtraEditors.SimpleButton()
        Me.b22 = New DevExpress.XtraEditors.SimpleButton()
        Me.b14 = New DevExpress.XtraEditors.SimpleButton()
        Me.b6 = New DevExpress.XtraEditors.SimpleButton()
        Me.b29 = New DevExpress.XtraEditors.SimpleButton()
        Me.b21 = New DevExpress.XtraEditors.SimpleButton()
        Me.b13 = New DevExpress.XtraEditors.SimpleButton()
        Me.b5 = New DevExpress.XtraEditors.SimpleButton()
        Me.b28 = New DevExpress.XtraEditors.SimpleButton()
        Me.b20 = New DevExpress.XtraEditors.SimpleButton()
        Me.b12 = New DevExpress.XtraEditors.SimpleButton()
        Me.b4 = New DevExpress.XtraEditors.SimpleButton()
        Me.b27 = New DevExpress.XtraEditors.SimpleButton()
        Me.b19 = New DevExpress.XtraEditors.SimpleButton()
        Me.b11 = New DevExpress.XtraEditors.SimpleButton()
        Me.b3 = New DevExpress.XtraEditors.SimpleButton()
        Me.b34 = New DevExpress.XtraEditors.SimpleButton()
        Me.b26 = New DevExpress.XtraEditors.SimpleButton()
        Me.b18 = New DevExpress.XtraEditors.SimpleButton()
        Me.b10 = New DevExpress.XtraEditors.SimpleButton()
        Me.b2 = New DevExpress.XtraEditors.SimpleButton()
        Me.b1 = New DevExpress.XtraEditors.SimpleButton()
        Me.b9 = New DevExpress.XtraEditors.SimpleButton()
        Me.b17 = New DevExpress.XtraEditors.SimpleButton()
        Me.b25 = New DevExpress.XtraEditors.SimpleButton()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.btnExport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnImport = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Location = New System.Drawing.Point(207, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(208, 347)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(50, 20)
        '
        'DropDownButton32
        '
        Me.DropDownButton32.Location = New System.Drawing.Point(0, 0)
        Me.DropDownButton32.Name = "DropDownButton32"
        Me.DropDownButton32.Size = New System.Drawing.Size(135, 23)
        Me.DropDownButton32.TabIndex = 0
        '
        'DropDownButton33
        '
        Me.DropDownButton33.Location = New System.Drawing.Point(0, 0)
        Me.DropDownButton33.Name = "DropDownButton33"
        Me.DropDownButton33.Size = New System.Drawing.Size(135, 23)
        Me.DropDownButton33.TabIndex = 0
        '
        'b33
        '
        Me.b33.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.b33.Appearance.Options.UseFont = True
        Me.b33.Appearance.Options.UseTextOptions = True
        Me.b33.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b33.Location = New System.Drawing.Point(516, 276)
        Me.b33.Name = "b33"
        Me.b33.Size = New System.Drawing.Size(120, 60)
        Me.b33.TabIndex = 40
        '
        'b32
        '
        Me.b32.Appearance.Options.UseTextOptions = True
        Me.b32.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b32.Location = New System.Drawing.Point(390, 276)
        Me.b32.Name = "b32"
        Me.b32.Size = New System.Drawing.Size(120, 60)
        Me.b32.TabIndex = 78
        '
        'b24
        '
        Me.b24.Appearance.Options.UseTextOptions = True
        Me.b24.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b24.Location = New System.Drawing.Point(264, 210)
        Me.b24.Name = "b24"
        Me.b24.Size = New System.Drawing.Size(120, 60)
        Me.b24.TabIndex = 77
        '
        'b16
        '
        Me.b16.Appearance.Options.UseTextOptions = True
        Me.b16.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b16.Location = New System.Drawing.Point(138, 144)
        Me.b16.Name = "b16"
        Me.b16.Size = New System.Drawing.Size(120, 60)
        Me.b16.TabIndex = 76
        '
        'b8
        '
        Me.b8.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.b8.Appearance.Options.UseFont = True
        Me.b8.Appearance.Options.UseTextOptions = True
        Me.b8.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b8.Location = New System.Drawing.Point(12, 78)
        Me.b8.Name = "b8"
        Me.b8.Size = New System.Drawing.Size(120, 60)
        Me.b8.TabIndex = 75
        '
        'b31
        '
        Me.b31.Appearance.Options.UseTextOptions = True
        Me.b31.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b31.Location = New System.Drawing.Point(264, 276)
        Me.b31.Name = "b31"
        Me.b31.Size = New System.Drawing.Size(120, 60)
        Me.b31.TabIndex = 73
        '
        'b23
        '
        Me.b23.Appearance.Options.UseTextOptions = True
        Me.b23.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b23.Location = New System.Drawing.Point(138, 210)
        Me.b23.Name = "b23"
        Me.b23.Size = New System.Drawing.Size(120, 60)
        Me.b23.TabIndex = 72
        '
        'b15
        '
        Me.b15.Appearance.Options.UseTextOptions = True
        Me.b15.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b15.Location = New System.Drawing.Point(12, 144)
        Me.b15.Name = "b15"
        Me.b15.Size = New System.Drawing.Size(120, 60)
        Me.b15.TabIndex = 71
        '
        'b7
        '
        Me.b7.Appearance.Options.UseTextOptions = True
        Me.b7.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b7.Location = New System.Drawing.Point(768, 12)
        Me.b7.Name = "b7"
        Me.b7.Size = New System.Drawing.Size(120, 60)
        Me.b7.TabIndex = 70
        '
        'b30
        '
        Me.b30.Appearance.Options.UseTextOptions = True
        Me.b30.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b30.Location = New System.Drawing.Point(138, 276)
        Me.b30.Name = "b30"
        Me.b30.Size = New System.Drawing.Size(120, 60)
        Me.b30.TabIndex = 68
        '
        'b22
        '
        Me.b22.Appearance.Options.UseTextOptions = True
        Me.b22.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b22.Location = New System.Drawing.Point(12, 210)
        Me.b22.Name = "b22"
        Me.b22.Size = New System.Drawing.Size(120, 60)
        Me.b22.TabIndex = 67
        '
        'b14
        '
        Me.b14.Appearance.Options.UseTextOptions = True
        Me.b14.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b14.Location = New System.Drawing.Point(768, 78)
        Me.b14.Name = "b14"
        Me.b14.Size = New System.Drawing.Size(120, 60)
        Me.b14.TabIndex = 66
        '
        'b6
        '
        Me.b6.Appearance.Options.UseTextOptions = True
        Me.b6.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b6.Location = New System.Drawing.Point(642, 12)
        Me.b6.Name = "b6"
        Me.b6.Size = New System.Drawing.Size(120, 60)
        Me.b6.TabIndex = 65
        '
        'b29
        '
        Me.b29.Appearance.Options.UseTextOptions = True
        Me.b29.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b29.Location = New System.Drawing.Point(12, 276)
        Me.b29.Name = "b29"
        Me.b29.Size = New System.Drawing.Size(120, 60)
        Me.b29.TabIndex = 63
        '
        'b21
        '
        Me.b21.Appearance.Options.UseTextOptions = True
        Me.b21.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b21.Location = New System.Drawing.Point(768, 144)
        Me.b21.Name = "b21"
        Me.b21.Size = New System.Drawing.Size(120, 60)
        Me.b21.TabIndex = 62
        '
        'b13
        '
        Me.b13.Appearance.Options.UseTextOptions = True
        Me.b13.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b13.Location = New System.Drawing.Point(642, 78)
        Me.b13.Name = "b13"
        Me.b13.Size = New System.Drawing.Size(120, 60)
        Me.b13.TabIndex = 61
        '
        'b5
        '
        Me.b5.Appearance.Options.UseTextOptions = True
        Me.b5.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b5.Location = New System.Drawing.Point(516, 12)
        Me.b5.Name = "b5"
        Me.b5.Size = New System.Drawing.Size(120, 60)
        Me.b5.TabIndex = 60
        '
        'b28
        '
        Me.b28.Appearance.Options.UseTextOptions = True
        Me.b28.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b28.Location = New System.Drawing.Point(768, 210)
        Me.b28.Name = "b28"
        Me.b28.Size = New System.Drawing.Size(120, 60)
        Me.b28.TabIndex = 58
        '
        'b20
        '
        Me.b20.Appearance.Options.UseTextOptions = True
        Me.b20.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b20.Location = New System.Drawing.Point(642, 144)
        Me.b20.Name = "b20"
        Me.b20.Size = New System.Drawing.Size(120, 60)
        Me.b20.TabIndex = 57
        '
        'b12
        '
        Me.b12.Appearance.Options.UseTextOptions = True
        Me.b12.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b12.Location = New System.Drawing.Point(516, 78)
        Me.b12.Name = "b12"
        Me.b12.Size = New System.Drawing.Size(120, 60)
        Me.b12.TabIndex = 56
        '
        'b4
        '
        Me.b4.Appearance.Options.UseTextOptions = True
        Me.b4.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b4.Location = New System.Drawing.Point(390, 12)
        Me.b4.Name = "b4"
        Me.b4.Size = New System.Drawing.Size(120, 60)
        Me.b4.TabIndex = 55
        '
        'b27
        '
        Me.b27.Appearance.Options.UseTextOptions = True
        Me.b27.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b27.Location = New System.Drawing.Point(642, 210)
        Me.b27.Name = "b27"
        Me.b27.Size = New System.Drawing.Size(120, 60)
        Me.b27.TabIndex = 53
        '
        'b19
        '
        Me.b19.Appearance.Options.UseTextOptions = True
        Me.b19.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b19.Location = New System.Drawing.Point(516, 144)
        Me.b19.Name = "b19"
        Me.b19.Size = New System.Drawing.Size(120, 60)
        Me.b19.TabIndex = 52
        '
        'b11
        '
        Me.b11.Appearance.Options.UseTextOptions = True
        Me.b11.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b11.Location = New System.Drawing.Point(390, 78)
        Me.b11.Name = "b11"
        Me.b11.Size = New System.Drawing.Size(120, 60)
        Me.b11.TabIndex = 51
        '
        'b3
        '
        Me.b3.Appearance.Options.UseTextOptions = True
        Me.b3.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b3.Location = New System.Drawing.Point(264, 12)
        Me.b3.Name = "b3"
        Me.b3.Size = New System.Drawing.Size(120, 60)
        Me.b3.TabIndex = 50
        '
        'b34
        '
        Me.b34.Appearance.Options.UseTextOptions = True
        Me.b34.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b34.Location = New System.Drawing.Point(642, 276)
        Me.b34.Name = "b34"
        Me.b34.Size = New System.Drawing.Size(246, 60)
        Me.b34.TabIndex = 49
        '
        'b26
        '
        Me.b26.Appearance.Options.UseTextOptions = True
        Me.b26.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b26.Location = New System.Drawing.Point(516, 210)
        Me.b26.Name = "b26"
        Me.b26.Size = New System.Drawing.Size(120, 60)
        Me.b26.TabIndex = 48
        '
        'b18
        '
        Me.b18.Appearance.Options.UseTextOptions = True
        Me.b18.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b18.Location = New System.Drawing.Point(390, 144)
        Me.b18.Name = "b18"
        Me.b18.Size = New System.Drawing.Size(120, 60)
        Me.b18.TabIndex = 47
        '
        'b10
        '
        Me.b10.Appearance.Options.UseTextOptions = True
        Me.b10.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b10.Location = New System.Drawing.Point(264, 78)
        Me.b10.Name = "b10"
        Me.b10.Size = New System.Drawing.Size(120, 60)
        Me.b10.TabIndex = 46
        '
        'b2
        '
        Me.b2.Appearance.Options.UseTextOptions = True
        Me.b2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b2.Location = New System.Drawing.Point(138, 12)
        Me.b2.Name = "b2"
        Me.b2.Size = New System.Drawing.Size(120, 60)
        Me.b2.TabIndex = 45
        '
        'b1
        '
        Me.b1.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.b1.Appearance.Options.UseFont = True
        Me.b1.Appearance.Options.UseTextOptions = True
        Me.b1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b1.Location = New System.Drawing.Point(12, 12)
        Me.b1.Name = "b1"
        Me.b1.Size = New System.Drawing.Size(120, 60)
        Me.b1.TabIndex = 44
        '
        'b9
        '
        Me.b9.Appearance.Options.UseTextOptions = True
        Me.b9.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b9.Location = New System.Drawing.Point(138, 78)
        Me.b9.Name = "b9"
        Me.b9.Size = New System.Drawing.Size(120, 60)
        Me.b9.TabIndex = 43
        '
        'b17
        '
        Me.b17.Appearance.Options.UseTextOptions = True
        Me.b17.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b17.Location = New System.Drawing.Point(264, 144)
        Me.b17.Name = "b17"
        Me.b17.Size = New System.Drawing.Size(120, 60)
        Me.b17.TabIndex = 42
        '
        'b25
        '
        Me.b25.Appearance.Options.UseTextOptions = True
        Me.b25.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.b25.Location = New System.Drawing.Point(390, 210)
        Me.b25.Name = "b25"
        Me.b25.Size = New System.Drawing.Size(120, 60)
        Me.b25.TabIndex = 41
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Location = New System.Drawing.Point(480, 0)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(240, 617)
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(50, 20)
        '
        'btnExport
        '
        Me.btnExport.Appearance.Options.UseTextOptions = True
        Me.btnExport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnExport.Location = New System.Drawing.Point(642, 342)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(246, 60)
        Me.btnExport.TabIndex = 45
        Me.btnExport.Text = "Εξαγωγή σε αρχείο"
        '
        'btnImport
        '
        Me.btnImport.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.btnImport.Appearance.Options.UseFont = True
        Me.btnImport.Appearance.Options.UseTextOptions = True
        Me.btnImport.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.btnImport.Location = New System.Drawing.Point(12, 342)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(246, 60)
        Me.btnImport.TabIndex = 44
        Me.btnImport.Text = "Εισαγωγή από αρχείο"
        '
        'frmKeyboard5x7
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 417)
        Me.Controls.Add(Me.b1)
        Me.Controls.Add(Me.b2)
        Me.Controls.Add(Me.b33)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.b34)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.b32)
        Me.Controls.Add(Me.b3)
        Me.Controls.Add(Me.b24)
        Me.Controls.Add(Me.b31)
        Me.Controls.Add(Me.b25)
        Me.Controls.Add(Me.b4)
        Me.Controls.Add(Me.b16)
        Me.Controls.Add(Me.b30)
        Me.Controls.Add(Me.b5)
        Me.Controls.Add(Me.b23)
        Me.Controls.Add(Me.b29)
        Me.Controls.Add(Me.b8)
        Me.Controls.Add(Me.b6)
        Me.Controls.Add(Me.b28)
        Me.Controls.Add(Me.b7)
        Me.Controls.Add(Me.b17)
        Me.Controls.Add(Me.b26)
        Me.Controls.Add(Me.b22)
        Me.Controls.Add(Me.b27)
        Me.Controls.Add(Me.b15)
        Me.Controls.Add(Me.b9)
        Me.Controls.Add(Me.b10)
        Me.Controls.Add(Me.b21)
        Me.Controls.Add(Me.b11)
        Me.Controls.Add(Me.b12)
        Me.Controls.Add(Me.b14)
        Me.Controls.Add(Me.b20)
        Me.Controls.Add(Me.b13)
        Me.Controls.Add(Me.b19)
        Me.Controls.Add(Me.b18)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmKeyboard5x7"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Προγραμματισμός πληκτρολογίου"
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents DropDownButton32 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents DropDownButton33 As DevExpress.XtraEditors.DropDownButton
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents b32 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b24 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b16 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b8 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b31 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b23 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b7 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b30 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b22 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b14 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b29 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b21 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b13 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b28 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b20 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b12 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b27 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b19 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b11 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b34 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b26 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b18 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b10 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b9 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b17 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b25 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents b33 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnExport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnImport As DevExpress.XtraEditors.SimpleButton
End Class

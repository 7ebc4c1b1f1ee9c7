' Shows a key-programming window for a device reached through a Parser. The constructor builds the
' device serial, sends the version and ID to the parser, reads the device and labels the keys for
' the current level with Helper.SetButtons. Pressing a key either switches the level (shift) or
' opens frmKeyboardSelect for that key. After a confirmed change, the device is read again and the
' keys are relabelled. Level is Shared, so it carries over to the next instance of this form.
Imports DevExpress.XtraEditors
Public Class frmKeyboard5x8
    Property Parser As Parser = Nothing
    Public Shared Property Level As Lev = Lev.Level1
    Sub New(parser As Parser)
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        Me.Parser = parser
        ' The serial is the letters followed by the number, e.g. "AB" and 123 give "AB123". It is
        ' also added to the title.
        Me.Parser.DeviceID.DeviceSerialNumber = String.Format("{0}{1}", Me.Parser.DeviceID.RegistrationLetters, Me.Parser.DeviceID.RegistrationNumber)
        Me.Parser.SetDeviceVersion(Me.Parser.DeviceVersion)
        Me.Parser.SetDeviceID(Me.Parser.DeviceID)
        Me.Parser.READ()
        Helper.SetButtons(Me.Parser, Level, Me)
        Me.Text = Me.Text + " " + Me.Parser.DeviceID.DeviceSerialNumber
    End Sub
     
    Private Sub b2_Click(sender As Object, e As EventArgs) Handles b33.Click, b9.Click, b32.Click, b8.Click, b4.Click, b3.Click, b25.Click, b24.Click, b30.Click, b29.Click, b28.Click, b27.Click, b26.Click, b21.Click, b20.Click, b19.Click, b18.Click, b17.Click, b16.Click, b22.Click, b23.Click, b15.Click, b14.Click, b13.Click, b12.Click, b11.Click, b10.Click, b1.Click, b7.Click, b36.Click, b2.Click, b35.Click, b34.Click, b39.Click, b38.Click, b31.Click, b6.Click, b37.Click, b5.Click
        Dim b = DirectCast(sender, SimpleButton)
        ' The key number comes from the control name, e.g. b17 gives 17.
        Dim id = Integer.Parse(b.Name.Replace("b", ""))
        Dim keyItem As KeyboardKey = b.Tag
        If keyItem Is Nothing Then Return
        ' Shift on either level flips Level1 and Level2 and relabels the keys instead of opening
        ' the editor.
        If keyItem.Level1Code = ButtonType.SHIFT Or keyItem.Level2Code = ButtonType.SHIFT Then
            If Level = Lev.Level1 Then
                Level = Lev.Level2
            ElseIf Level = Lev.Level2 Then
                Level = Lev.Level1
            End If
            Helper.SetButtons(Me.Parser, Level, Me)
            Return
        End If
        ' If Level is neither value, val keeps the enum default.
        Dim val As ButtonType
        If Level = Lev.Level1 Then
            keyItem.Level1Code = keyItem.Level1Code
            val = keyItem.Level1Code
        ElseIf Level = Lev.Level2 Then
            keyItem.Level2Code = keyItem.Level2Code
            val = keyItem.Level2Code
        End If
        Using selectForm As New frmKeyboardSelect(Me.Parser, keyItem, Level, id, Parser.Rs, val)
            ' A selection form reporting an error is disposed without being shown.
            If selectForm.HasError Then
                Return
            Else
                selectForm.ShowDialog()
                ' DoRead marks a programmed key, so the keys are refreshed before confirming.
                If selectForm.DoRead Then
                    Me.Parser.READ()
                    Helper.SetButtons(Me.Parser, Level, Me)
                    XtraMessageBox.Show("Ο προγραμματισμός του πλήκτρου έγινε με επιτυχία", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End Using
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Helper.Export(Me.Parser)
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Helper.Import(Me.Parser, Level, Me.Parser.Rs, Me)
    End Sub
End Class

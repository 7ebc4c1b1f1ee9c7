' Shows a 30-key device keyboard whose key codes are read through a Parser and lets the user
' switch between two key levels or reprogram one key. The constructor builds the serial number,
' passes version and ID to the parser, reads, and then paints the buttons. A key click either
' toggles the shared Level or opens frmKeyboardSelect, after which the layout may be read again
' and repainted.
Imports DevExpress.XtraEditors
Public Class frmKeyboard5x6
    Public Property Parser As Parser = Nothing
    ''' <summary>
    ''' Shared, so the chosen level carries over to the next instance of this form.
    ''' </summary>
    Public Shared Property Level As Lev = Lev.Level1

    Public Sub New(deviceParser As Parser)
        InitializeComponent()
        Me.Parser = deviceParser
        ' For example, letters "AB" and number "123" give "AB123", which is also added to the
        ' window title.
        Parser.DeviceID.DeviceSerialNumber = $"{Parser.DeviceID.RegistrationLetters}{Parser.DeviceID.RegistrationNumber}"
        Parser.SetDeviceVersion(Parser.DeviceVersion)
        Parser.SetDeviceID(Parser.DeviceID)
        Parser.READ()
        Helper.SetButtons(Parser, Level, Me)
        Me.Text &= $" {Parser.DeviceID.DeviceSerialNumber}"
    End Sub

    Private Sub b2_Click(sender As Object, e As EventArgs) Handles b1.Click, b16.Click, b15.Click, b14.Click, b13.Click, b12.Click, b11.Click, b10.Click, b9.Click, b8.Click, b7.Click, b6.Click, b5.Click, b4.Click, b30.Click, b3.Click, b29.Click, b28.Click, b27.Click, b26.Click, b25.Click, b24.Click, b23.Click, b22.Click, b21.Click, b20.Click, b19.Click, b18.Click, b17.Click, b2.Click
        Dim b As SimpleButton = sender
        ' The key number comes from the control name, so "b17" gives 17.
        Dim buttonNumber As Integer = Integer.Parse(b.Name.Replace("b", ""))
        Dim en As KeyboardKey = b.Tag
        If en Is Nothing Then
            Exit Sub
        End If
        ' A key counts as shift if either level holds SHIFT; pressing it flips Level and repaints
        ' instead of opening the editor.
        Dim shiftButton As Boolean = (en.Level1Code = ButtonType.SHIFT) Or (en.Level2Code = ButtonType.SHIFT)
        If shiftButton Then
            If Level = Lev.Level1 Then
                Level = Lev.Level2
            ElseIf Level = Lev.Level2 Then
                Level = Lev.Level1
            End If
            Helper.SetButtons(Parser, Level, Me)
        Else
            Dim oldTag As ButtonType
            If Level = Lev.Level1 Then
                en.Level1Code = en.Level1Code
                oldTag = en.Level1Code
            ElseIf Level = Lev.Level2 Then
                en.Level2Code = en.Level2Code
                oldTag = en.Level2Code
            End If
            Using newForm As New frmKeyboardSelect(Parser, en, Level, buttonNumber, Parser.Rs, oldTag)
                If newForm.HasError = True Then
                    Exit Sub
                Else
                    newForm.ShowDialog()
                End If

                ' The dialog decides through DoRead whether the device layout is read again and a
                ' success message shown.
                If newForm.DoRead = True Then
                    Parser.READ()
                    Helper.SetButtons(Parser, Level, Me)
                    DevExpress.XtraEditors.XtraMessageBox.Show("Ο προγραμματισμός του πλήκτρου έγινε με επιτυχία", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End Using

        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Helper.Export(Parser)
    End Sub

    Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click
        Helper.Import(Parser, Level, Parser.Rs, Me)
    End Sub
End Class

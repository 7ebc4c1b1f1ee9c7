' A device keyboard form: the constructor sets the serial number from the registration letters and
' number, passes version and ID to the parser, reads, then labels the buttons via
' Helper.SetButtons. A click on a shift key toggles the shared Level and relabels; any other key
' opens frmKeyboardSelect for the current level's code, then rereads and relabels when asked.
Imports DevExpress.XtraEditors

Public Class frmKeyboard5x7
    ''' <summary>
    ''' Shared, so the chosen level carries over to later instances of this form.
    ''' </summary>
    Public Shared Property Level As Lev = Lev.Level1
    Public Property Parser As Parser = Nothing
    Public Sub New(deviceParser As Parser)
        InitializeComponent()
        Me.Parser = deviceParser
        ' Letters "AB" and number 123 give "AB123"; this is set before SetDeviceID and READ.
        Me.Parser.DeviceID.DeviceSerialNumber = String.Format("{0}{1}", Me.Parser.DeviceID.RegistrationLetters, Me.Parser.DeviceID.RegistrationNumber)
        Me.Parser.SetDeviceVersion(Me.Parser.DeviceVersion)
        Me.Parser.SetDeviceID(Me.Parser.DeviceID)
        Me.Parser.READ()
        Helper.SetButtons(Parser, Level, Me)
        Text = Text & " " & Parser.DeviceID.DeviceSerialNumber
    End Sub

    Private Sub b2_Click(sender As Object, e As EventArgs) Handles b8.Click, b7.Click, b6.Click, b5.Click, b4.Click, b33.Click, b32.Click, b34.Click, b31.Click, b30.Click, b3.Click, b29.Click, b28.Click, b27.Click, b26.Click, b25.Click, b24.Click, b23.Click, b22.Click, b21.Click, b20.Click, b2.Click, b19.Click, b18.Click, b17.Click, b16.Click, b15.Click, b14.Click, b13.Click, b12.Click, b11.Click, b10.Click, b1.Click, b9.Click
        Dim bu = CType(sender, SimpleButton)
        ' Removes every "b" from the name, so "b12" gives key index 12.
        Dim but = Integer.Parse(bu.Name.Replace("b", ""))
        Dim keyItem = CType(bu.Tag, KeyboardKey)
        ' Buttons without a KeyboardKey tag do nothing.
        If keyItem Is Nothing Then Return
        Dim bt As ButtonType
        ' A key counts as shift if either level's code is SHIFT; it only switches levels and opens
        ' no dialog.
        If keyItem.Level1Code = ButtonType.SHIFT Or keyItem.Level2Code = ButtonType.SHIFT Then
            If Level = Lev.Level1 Then
                Level = Lev.Level2
            ElseIf Level = Lev.Level2 Then
                Level = Lev.Level1
            End If
            Helper.SetButtons(Parser, Level, Me)
        Else
            If Level = Lev.Level1 Then
                keyItem.Level1Code = keyItem.Level1Code
                bt = keyItem.Level1Code
            ElseIf Level = Lev.Level2 Then
                keyItem.Level2Code = keyItem.Level2Code
                bt = keyItem.Level2Code
            End If
            Using k As New frmKeyboardSelect(Parser, keyItem, Level, but, Parser.Rs, bt)
                If k.HasError Then Return
                k.ShowDialog()
                ' Reread, relabel and show the success message only when the dialog sets DoRead.
                If k.DoRead Then
                    Parser.READ()
                    Helper.SetButtons(Parser, Level, Me)
                    XtraMessageBox.Show("Ο προγραμματισμός του πλήκτρου έγινε με επιτυχία", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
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

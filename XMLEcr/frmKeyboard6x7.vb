' Lets the user view and reprogram the keys of a device keyboard through 42 buttons whose Tags
' carry KeyboardKey objects. The constructor prepares the Parser, reads the device and has
' Helper.SetButtons paint the buttons for the current Level. A shift key flips Level and repaints;
' any other key opens frmKeyboardSelect, and a confirmed edit causes a fresh READ and repaint.
' Level is Shared, so the chosen level carries over to later instances of the form.
Imports DevExpress.XtraEditors

Public Class frmKeyboard6x7


#Region "Properties"

    Public Property Parser As Parser = Nothing
    Public Shared Property Level As Lev = Lev.Level1

#End Region

#Region "Constructors"

    Public Sub New(ByVal parser As Parser)
        InitializeComponent()
        Me.Parser = parser
        ' The serial is the letters followed by the number, so "AB" and "123" give "AB123"; it
        ' must be set before SetDeviceID and the title use it.
        Me.Parser.DeviceID.DeviceSerialNumber = $"{Me.Parser.DeviceID.RegistrationLetters}{Me.Parser.DeviceID.RegistrationNumber}"
        Me.Parser.SetDeviceVersion(Me.Parser.DeviceVersion)
        Me.Parser.SetDeviceID(Me.Parser.DeviceID)
        Me.Parser.READ()
        Helper.SetButtons(Me.Parser, Level, Me)
        Me.Text = $"{Me.Text} {Me.Parser.DeviceID.DeviceSerialNumber}"
    End Sub

#End Region

#Region "Events"

    Private Sub b2_Click(sender As Object, e As EventArgs) Handles b1.Click, b2.Click, b3.Click, b4.Click, b5.Click, b6.Click, b7.Click, b8.Click, b9.Click, b10.Click, b11.Click, b12.Click, b13.Click, b14.Click, b15.Click, b16.Click, b17.Click, b18.Click, b19.Click, b20.Click, b21.Click, b22.Click, b23.Click, b24.Click, b25.Click, b26.Click, b27.Click, b28.Click, b29.Click, b30.Click, b31.Click, b32.Click, b33.Click, b34.Click, b35.Click, b36.Click, b37.Click, b38.Click, b39.Click, b40.Click, b41.Click, b42.Click
        Dim selButt As DevExpress.XtraEditors.SimpleButton = DirectCast(sender, DevExpress.XtraEditors.SimpleButton)
        ' The position comes from the button name, so b17 gives 17; a handled button not named b
        ' plus digits makes Parse throw.
        Dim pos As Integer = Integer.Parse(selButt.Name.Replace("b", ""))

        Dim e2 As KeyboardKey = DirectCast(selButt.Tag, KeyboardKey)

        ' A key whose Tag holds no KeyboardKey does nothing.
        If (e2 Is Nothing) Then Return


        Dim oldCode As ButtonType
        ' A key counts as shift if either level maps it to SHIFT, so it toggles from both levels.
        If ((e2.Level1Code = ButtonType.SHIFT) Or (e2.Level2Code = ButtonType.SHIFT)) Then

            If (Level = Lev.Level1) Then
                Level = Lev.Level2
            ElseIf (Level = Lev.Level2) Then
                Level = Lev.Level1
            End If
            Helper.SetButtons(Parser, Level, Me)

        Else
            If (Level = Lev.Level1) Then
                e2.Level1Code = e2.Level1Code
                ' oldCode is the key's code on the level currently shown, handed to the dialog as
                ' the current value.
                oldCode = e2.Level1Code
            ElseIf (Level = Lev.Level2) Then
                e2.Level2Code = e2.Level2Code
                oldCode = e2.Level2Code
            End If


            Using frmsel As New frmKeyboardSelect(Parser, e2, Level, pos, Parser.Rs, oldCode)
                If (frmsel.HasError) Then Return
                frmsel.ShowDialog()

                ' Only when the dialog asks for a read are device data reloaded, buttons repainted
                ' and a confirmation shown.
                If (frmsel.DoRead) Then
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

#End Region


End Class

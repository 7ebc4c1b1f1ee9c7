' Shows a 36-key keyboard editor for the device behind a Parser. The constructor builds the serial
' number from the registration letters and number, sends the version and ID to the parser, reads
' it, and labels the buttons for the current Level. A key click either switches Level on SHIFT or
' opens frmKeyboardSelect for that key. A successful dialog triggers a re-read and relabel.
Imports DevExpress.XtraEditors

Partial Public Class frmKeyboard6x6

    Public Property Parser As Parser = Nothing
	''' <summary>
	''' Shared, so every instance of this form starts at the Level last chosen in any instance.
	''' </summary>
	Public Shared Property Level As Lev = Lev.Level1

	Public Sub New(parser As Parser)
		' This call is required by the designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		Me.Parser = parser
		Me.Parser.DeviceID.DeviceSerialNumber = $"{Me.Parser.DeviceID.RegistrationLetters}{Me.Parser.DeviceID.RegistrationNumber}"

		Me.Parser.SetDeviceVersion(Me.Parser.DeviceVersion)
		Me.Parser.SetDeviceID(Me.Parser.DeviceID)
		Me.Parser.READ()
		' Labels the buttons from the data the READ call has just loaded.
		Helper.SetButtons(Me.Parser, Level, Me)
		Me.Text = Me.Text & " " & Me.Parser.DeviceID.DeviceSerialNumber
	End Sub

	Private Sub b2_Click(sender As Object, e As EventArgs) Handles b25.Click, b24.Click, b23.Click, b22.Click, b21.Click, b20.Click, b19.Click, b18.Click, b17.Click, b16.Click, b15.Click, b14.Click, b13.Click, b12.Click, b11.Click, b36.Click, b35.Click, b34.Click, b33.Click, b32.Click, b31.Click, b30.Click, b29.Click, b28.Click, b27.Click, b26.Click, b9.Click, b8.Click, b7.Click, b6.Click, b5.Click, b4.Click, b3.Click, b2.Click, b10.Click, b1.Click
		Dim But As SimpleButton = CType(sender, SimpleButton)
		' Takes the key number from the button name, so "b17" gives 17.
		Dim v As Integer = Integer.Parse(But.Name.Replace("b", ""))
		Dim kb As KeyboardKey = CType(But.Tag, KeyboardKey)

		If kb Is Nothing Then Return
		Dim bt As ButtonType

		' A SHIFT key on either level swaps Level1 and Level2 and relabels the buttons, and no
		' dialog opens.
		If (kb.Level1Code = ButtonType.SHIFT) Or (kb.Level2Code = ButtonType.SHIFT) Then
			If Level = Lev.Level1 Then
				Level = Lev.Level2
			ElseIf Level = Lev.Level2 Then
				Level = Lev.Level1
			End If

			Helper.SetButtons(Parser, Level, Me)
			Return
		Else
			If Level = Lev.Level1 Then
				kb.Level1Code = kb.Level1Code
				bt = kb.Level1Code
			ElseIf Level = Lev.Level2 Then
				kb.Level2Code = kb.Level2Code
				bt = kb.Level2Code
			End If
		End If

		Using frm As New frmKeyboardSelect(Parser, kb, Level, v, Parser.Rs, bt)
			' Returns before the dialog is shown if frmKeyboardSelect failed during construction;
			' Using still disposes it.
			If frm.HasError Then Return
			frm.ShowDialog()

			If frm.DoRead Then
				Parser.READ()
				Helper.SetButtons(Parser, Level, Me)
				XtraMessageBox.Show("Ο προγραμματισμός του πλήκτρου έγινε με επιτυχία", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
			End If
		End Using
	End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Helper.Export(Parser)
    End Sub

	Private Sub btnImport_Click(sender As Object, e As EventArgs) Handles btnImport.Click

		Helper.Import(Parser, Level, Parser.Rs, Me)

	End Sub
End Class

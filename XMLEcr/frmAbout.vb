''' <summary>
''' When the About window loads, it sets its caption and field labels in Greek if the Greek setting
''' is True and in English otherwise. The version label shows whatever the main form's title
''' currently reads.
''' </summary>
Public Class frmAbout

    Private Sub frmAbout_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = If(My.Settings.Greek = True, "Σχετικά...", "About...")
        Me.lblVersion.Text = frmMain.Text
        Me.layGoTo.Text = If(My.Settings.Greek = True, "Μετάβαση...", "Location...")
        Me.lblAddress.Text = If(My.Settings.Greek = True, "Οδός Παραδείγματος 1, Τ.Κ. 00000" & vbNewLine & "Πόλη Παράδειγμα", "Example Street 1, P.O. 00000" & vbNewLine & "Example City")
        Me.layAddress.Text = If(My.Settings.Greek = True, "Διεύθυνση:", "Address:")
        Me.layTelephone.Text = If(My.Settings.Greek = True, "Τηλ:", "Tel:")
        Me.layFax.Text = If(My.Settings.Greek = True, "Φαξ:", "Fax:")
    End Sub
End Class

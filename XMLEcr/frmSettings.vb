''' <summary>
''' Lets the user pick a skin, previews it live on the main form, and stores it in application
''' settings only when Save is pressed; captions appear in Greek or English depending on a setting.
''' </summary>
Public Class frmSettings

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        My.Settings.txtSkin = cmbThemes.Text
        ' Persists the choice so it is reloaded into the combo box the next time this form opens.
        My.Settings.Save()
        Me.Close()
    End Sub

    Private Sub cmbThemes_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbThemes.SelectedValueChanged
        ' Applies the skin as soon as the selection changes; closing without Save leaves it
        ' showing but unsaved.
        frmMain.DefLookFeel.LookAndFeel.SkinName = cmbThemes.Text
    End Sub

    Private Sub frmSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Settings.Greek Then
            grpEmfanisi.Text = "Εμφάνιση"
            grpOptions.Text = "Επιλογές"
            btnSave.Text = "Αποθήκευση"
        Else
            grpEmfanisi.Text = "Look and feel"
            grpOptions.Text = "Options"
            btnSave.Text = "Save"
        End If

        cmbThemes.Text = My.Settings.txtSkin
    End Sub
End Class

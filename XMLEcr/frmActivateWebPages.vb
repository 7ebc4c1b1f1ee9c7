''' <summary>
''' The register's web services, 1 to 4: "w/n/" reads whether service n is active (field 3),
''' "W/n/1/" activates it and "W/n/0/" turns it off.
''' </summary>
Public Class frmActivateWebPages
    Private Sub frmActivateWebPages_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = If(My.Settings.Greek, "Ενεργοποίηση υπηρεσιών", "Activate services")
        btnRead.Text = If(My.Settings.Greek, "Ανάγνωση", "Read")
        btnActivate.Text = If(My.Settings.Greek, "Ενεργοποίηση", "Activate")
        chkServices.Items.Clear()
        ' Each item's value is n, and its index is n - 1; btnRead_Click and btnActivate_Click both
        ' rely on that index.
        For n = 1 To 4
            chkServices.Items.Add(New DevExpress.XtraEditors.Controls.CheckedListBoxItem(n, If(My.Settings.Greek, "Υπηρεσία ", "Service ") & n))
        Next
    End Sub

    Private Sub btnRead_Click(sender As Object, e As EventArgs) Handles btnRead.Click
        For n = 1 To 4
            Dim f = Ask($"w/{n}/", Text)
            ' If Ask gives Nothing, the loop stops: services read before it keep their new check
            ' states, and the later ones keep the old.
            If f Is Nothing Then Exit Sub
            chkServices.SetItemChecked(n - 1, f(3) = "1")
        Next
    End Sub

    Private Sub btnActivate_Click(sender As Object, e As EventArgs) Handles btnActivate.Click
        For n = 1 To 4
            ' Services are written in order, so stopping at the first Nothing leaves the earlier
            ' ones already changed and shows no success message.
            If Ask($"W/{n}/{If(chkServices.GetItemChecked(n - 1), 1, 0)}/", Text) Is Nothing Then Exit Sub
        Next
        XtraMessageBox.Show(If(My.Settings.Greek, "Η εντολή ολοκληρώθηκε με επιτυχία.", "The command completed successfully."), Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class

Imports System.IO

''' <summary>
''' Controls, layout and Dispose come from this class's designer partial. Each checked device's
''' database is copied to the chosen folder as "device@dd_MM_yyyy.bak", the name
''' frmRestoreDatabases.GetValues reads back.
''' </summary>
Public Class frmBackupDatabases

    Private Sub frmBackupDatabases_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = If(My.Settings.Greek, "Αντίγραφα ασφαλείας", "Backup")
        layPath.Text = If(My.Settings.Greek, "Διαδρομή αποθήκευσης", "Save to")
        chkSelectAll.Properties.Caption = If(My.Settings.Greek, "Επιλογή όλων", "Select all")
        btnBackup.Text = If(My.Settings.Greek, "Αντιγραφή", "Backup")
        ' GetFullPath turns a relative BackupDirectory setting into an absolute folder, resolved
        ' against the current directory.
        btnSaveTo.Text = Path.GetFullPath(My.Settings.BackupDirectory)
        chkSelectAll.Checked = False
        Progress.Position = 0
        chkList.Items.Clear()
        ' Only .mdb files directly inside the DB folder are listed, by name without extension;
        ' btnBackup_Click adds ".mdb" back to find each file.
        For Each f In Directory.GetFiles(Application.StartupPath & "\DB\", "*.mdb")
            chkList.Items.Add(Path.GetFileNameWithoutExtension(f))
        Next
    End Sub

    Private Sub btnSaveTo_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnSaveTo.ButtonClick
        Using dlg As New FolderBrowserDialog With {.SelectedPath = btnSaveTo.Text}
            If dlg.ShowDialog() = DialogResult.OK Then btnSaveTo.Text = dlg.SelectedPath
        End Using
    End Sub

    Private Sub chkSelectAll_CheckedChanged(sender As Object, e As EventArgs) Handles chkSelectAll.CheckedChanged
        If chkSelectAll.Checked Then
            chkList.CheckAll()
        Else
            chkList.UnCheckAll()
        End If
    End Sub

    Private Sub btnBackup_Click(sender As Object, e As EventArgs) Handles btnBackup.Click
        Dim devices As New List(Of String)
        ' CheckedIndices gives positions in the list, and each item's Value is the device name
        ' added at load.
        For Each i As Integer In chkList.CheckedIndices
            devices.Add(chkList.Items(i).Value)
        Next
        If devices.Count = 0 Then
            XtraMessageBox.Show(If(My.Settings.Greek, "Παρακαλώ επιλέξτε συσκευή", "Please choose a device"), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Setting Maximum to the device count makes the bar full exactly when the last copy
        ' finishes.
        Progress.Properties.Maximum = devices.Count
        Progress.Position = 0
        Try
            For Each device In devices
                ' Overwrite is on, so a second backup of the same device on the same day replaces
                ' the first; device A on day 7 of month 3 gives "A@07_03_" plus the four-digit
                ' year and ".bak".
                File.Copy(Application.StartupPath & "\DB\" & device & ".mdb", btnSaveTo.Text & "\" & String.Format("{0}@{1:dd_MM_yyyy}.bak", device, Today), True)
                Progress.Position += 1
                ' DoEvents lets the progress bar repaint between copies, since the copying runs on
                ' the UI thread.
                Application.DoEvents()
            Next
            XtraMessageBox.Show(If(My.Settings.Greek, "Η αντιγραφή ολοκληρώθηκε με επιτυχία.", "The backup was completed successfully."), Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Catch ex As Exception
            XtraMessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

End Class
